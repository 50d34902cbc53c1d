' Handles e-mail and SMS sending for the customer balances grid: row buttons send or preview one
' customer's account-card PDF or reminder SMS, a bulk routine sends to every flagged and selected
' row, and grid layouts are saved when the form closes. The single-row handlers fill in and open
' the Send_Email or Send_SMS dialog, while the bulk routine calls Mod_Mail_Functions.Send_Email
' and Mod_SMS_Functions.Send_SMS directly. Every path shares the form-level Send_Result string,
' which is set to "Pending" before a send and read afterwards. The outcome is written to the
' grid's result columns and to Mail_Result_Array or SMS_Result_Array, at the position of the
' customer code in Kwd_Pelath_Array. PDFs come from the Kartela_pelath form after
' Fr_Prepare_Kartela is called with the row, and SMS text comes from Fr_Prepare_SMS.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns

Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs when a button in the grid's mail column is clicked, and the button's caption picks the
    ''' action. Element 0 of List_Apostoles_Oikonomikh_Kartela_Pelath acts as the on/off switch for
    ''' account-card e-mails. Because the Finally block closes Kartela_pelath, the form is closed on
    ''' every exit, including the early Exit Sub paths and the preview case.
    ''' </summary>
    Private Sub Grid_Mail_ButtonEdit_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        Try

            If Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath(0)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Curr_V_Row As Integer = GV_List.FocusedRowHandle

            ' The row is prepared before the caption is checked, so both the send and the preview
            ' actions work on the focused customer.
            Fr_Prepare_Kartela(Curr_V_Row)

            Select Case e.Button.Caption
                Case "Αποστολή Οικονομικής Καρτέλας PDF"

                    If Not CType(Mod_Check_Settings.Mail_Server_Settings_Load(1)(0), Boolean) Then
                        XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον Mail Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με Mail Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    ' The customer code is looked up in Kwd_Pelath_Array to find its slot in
                    ' Mail_Result_Array. If the code is not in the array, IndexOf returns -1, the
                    ' next assignment throws, and the Catch block reports it.
                    Dim index_NEW As Integer = Array.IndexOf(Kwd_Pelath_Array, CType(GV_List.GetRowCellValue(Curr_V_Row, "Κωδ."), Integer))
                    ' "__:__:__" has the same shape as the "H:mm:ss" time that is written after a
                    ' finished send, so it reads as "no time yet".
                    Mail_Result_Array(index_NEW) = "__:__:__"

                    GV_List.SetRowCellValue(Curr_V_Row, "Email Result", "Pending")
                    Send_Result = "Pending"

                    ' Show followed by Hide loads the card form so the PDF can be exported without
                    ' a window staying on screen.
                    Kartela_pelath.Show()
                    Kartela_pelath.Hide()
                    Dim PDF_File As String = Kartela_pelath.Fr_Export_Report_PDF()
                    ' An empty path means no PDF was produced, so nothing is sent and the row
                    ' keeps its Pending marker.
                    If PDF_File = "" Then Exit Sub

                    Send_Email.TXT_Attachment_FileName.Text = PDF_File
                    Send_Email.ΤΧΤ_Email_SendTo_Address.Text = GV_List.GetRowCellValue(Curr_V_Row, "Email Λογιστηρίου").ToString
                    Send_Email.ΤΧΤ_Email_SendTo_Address_CC.Text = List_Apostoles_Euresh_Stoixeiwn_ERP(4).ToString

                    Send_Email.TXT_Email_SendTo_Subject.Text = List_Apostoles_Oikonomikh_Kartela_Pelath(1).ToString

                    ' The row's "Υπόλοιπο" cell is a "T"/"F" flag. Element 2 holds the body used
                    ' for an outstanding balance, and element 7 is used otherwise, for example for
                    ' a credit-limit overrun.
                    If GV_List.GetRowCellValue(Curr_V_Row, "Υπόλοιπο").ToString = "T" Then
                        Send_Email.TXT_Body_FileName.Text = List_Apostoles_Oikonomikh_Kartela_Pelath(2).ToString
                    Else
                        Send_Email.TXT_Body_FileName.Text = List_Apostoles_Oikonomikh_Kartela_Pelath(7).ToString
                    End If

                    Send_Email.Synallassomenos_ID = GV_List.GetRowCellValue(Curr_V_Row, "Κωδ.").ToString
                    Send_Email.Synallassomenos_Type = "Pelaths"
                    Send_Email.Call_From = "Ypoloipa_Pelatwn"

                    Send_Email.ShowDialog()

                    ' Send_Result is read after the dialog closes. If it still holds "Pending",
                    ' the grid cell and the array slot keep their placeholders. Otherwise any text
                    ' containing "Επιτυχημένη Αποστολή" (successful send) becomes "T", and
                    ' anything else becomes "F".
                    If Not Send_Result = "Pending" Then
                        GV_List.SetRowCellValue(Curr_V_Row, "Email Result", If(Send_Result.Contains("Επιτυχημένη Αποστολή"), "T", "F"))
                        ' The time has no leading zero on the hour, so a send at five past nine in
                        ' the morning is stored as 9:05:07.
                        Mail_Result_Array(index_NEW) = DateTime.Now.ToString("H:mm:ss")
                    End If

                Case "Προβολή Οικονομικής Καρτέλας PDF"

                    Kartela_pelath.Show()
                    Kartela_pelath.Hide()

                    Kartela_pelath.BTN_Preview.PerformClick()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Grid_Mail_ButtonEdit_ButtonClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Kartela_pelath.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This is the SMS counterpart of the mail button handler. Element 5 of the settings list is
    ''' the SMS switch. No account card is prepared here, because the message text comes only from
    ''' Fr_Prepare_SMS.
    ''' </summary>
    Private Sub Grid_SMS_ButtonEdit_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        Try
            If Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath(5)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Curr_V_Row As Integer = GV_List.FocusedRowHandle

            Select Case e.Button.Caption
                Case "Αποστολή Μηνύματος"

                    If Not CType(Mod_Check_Settings.SMS_Server_Settings_Load()(0), Boolean) Then
                        XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον SMS Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με SMS Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    ' If the code is missing from Kwd_Pelath_Array, the index is -1 and the array
                    ' write throws into the Catch block.
                    Dim index_NEW As Integer = Array.IndexOf(Kwd_Pelath_Array, CType(GV_List.GetRowCellValue(Curr_V_Row, "Κωδ."), Integer))
                    SMS_Result_Array(index_NEW) = "__:__:__"

                    GV_List.SetRowCellValue(Curr_V_Row, "SMS Result", "Pending")
                    Send_Result = "Pending"

                    Send_SMS.TXT_SMS_Message.Text = Fr_Prepare_SMS(Curr_V_Row)

                    Send_SMS.TXT_SMS_To.Text = GV_List.GetRowCellValue(Curr_V_Row, "Τηλέφωνο Λογιστηρίου").ToString
                    Send_SMS.Synallassomenos_ID = GV_List.GetRowCellValue(Curr_V_Row, "Κωδ.").ToString
                    Send_SMS.Call_From = "Ypoloipa_Pelatwn"

                    Send_SMS.ShowDialog()

                    ' The result is mapped the same way as for e-mail: a still "Pending" result
                    ' leaves the placeholders in place, and otherwise the success phrase gives "T"
                    ' and anything else gives "F".
                    If Not Send_Result = "Pending" Then
                        GV_List.SetRowCellValue(Curr_V_Row, "SMS Result", If(Send_Result.Contains("Επιτυχημένη Αποστολή"), "T", "F"))
                        SMS_Result_Array(index_NEW) = DateTime.Now.ToString("H:mm:ss")
                    End If

                Case "Προβολή Μηνύματος"

                    ' The preview builds the same text that a send would use, but only displays
                    ' it.
                    XtraMessageBox.Show(Fr_Prepare_SMS(Curr_V_Row), "Μήνυμα SMS", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Grid_SMS_ButtonEdit_ButtonClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Mass Send"

    ''' <summary>
    ''' Builds the SMS text for one grid row. It loads the customer's details into TMP_DataSet as
    ''' the table "Stoixeia_Pelath", chooses a template from the row's flags, and fills in its
    ''' placeholders. The numeric balance returned by the query is a different value from the grid's
    ''' "Υπόλοιπο" flag, even though both use that name.
    ''' </summary>
    Private Function Fr_Prepare_SMS(ByVal Current_row As Integer) As String

        ' The balance is the sum of t01.p03 minus the sum of t01.p04, rounded to 2 decimals.
        ' Because the customer's t01 rows are aggregated, LIMIT 1 leaves a single result row.
        Dim Sql_query As String = "SELECT
				a01.nr01	  AS 'Κωδικός',
				TRIM(a01.p19) AS 'Επωνυμία',
				TRIM(a01.p20) AS 'ΑΦΜ',
				TRIM(a01.p4)  AS 'Διεύθυνση',
				a01.p27		  AS 'Όριο Πίστωσης (Ποσό)',
				a14.p012      AS 'Όριο Πίστωσης (Ημέρες)',
				a14.p01		  AS 'Τρόπος Είσπραξης',
				ROUND(SUM(t01.p03) - SUM(t01.p04), 2) AS 'Υπόλοιπο'
			FROM [PEG_DB].a01
			LEFT JOIN a14 ON a01.p02 = a14.nr01
			LEFT JOIN t01 ON a01.p21 = t01.p01
			WHERE a01.nr01 = '[%%KWD_PEL%%]' LIMIT 1"
        ' The code passes through CInt before it is placed in the query, so a code that is not
        ' numeric throws here, before any query runs.
        Sql_query = Sql_query.Replace("[%%KWD_PEL%%]", CInt(GV_List.GetRowCellValue(Current_row, "Κωδ.")).ToString)

        ' DataSet.Tables.Add throws if a table with the same name already exists, so the table
        ' from the previous call is removed first.
        If TMP_DataSet.Tables.Contains("Stoixeia_Pelath") Then TMP_DataSet.Tables.Remove("Stoixeia_Pelath")
        TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_query, "Stoixeia_Pelath"))

        ' If neither flag is "T", the text stays empty and the Replace calls below return an empty
        ' message.
        Dim Sms_string As String = ""

        'Σε περίπτωση Υπολοίπου
        If GV_List.GetRowCellValue(Current_row, "Υπόλοιπο").ToString = "T" Then
            Sms_string = List_Apostoles_Oikonomikh_Kartela_Pelath(6).ToString
        End If
        'Σε περίπτωση Υπέρβασης Πιστώσεων
        If GV_List.GetRowCellValue(Current_row, "Υπέρβαση Πίστωσης").ToString = "T" Then
            ' This check comes second, so when a row has both flags set, the credit-overrun
            ' template (element 8) replaces the balance template (element 6).
            Sms_string = List_Apostoles_Oikonomikh_Kartela_Pelath(8).ToString
        End If

        ' The date is written day first in the "dd/MM/yyyy" pattern.
        Sms_string = Sms_string.Replace("[%HM%]", DateTime.Now.ToString("dd/MM/yyyy"))
        ' Rows(0) throws if the query returns no row for the code, and the calling handler's Catch
        ' block reports that error.
        Sms_string = Sms_string.Replace("[%YPOL%]", TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0)("Υπόλοιπο").ToString)
        Sms_string = Sms_string.Replace("[%AFM%]", TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0)("ΑΦΜ").ToString)

        Return Sms_string

    End Function

    ''' <summary>
    ''' Sets every grid row's "Send Email" cell to the radio value. Any value other than "T" or "F"
    ''' leaves the rows unchanged. The loop counter is used directly as a row handle.
    ''' </summary>
    Private Sub Radio_Email_Enable_All_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Radio_Email_Enable_All.EditValueChanged
        Select Case Radio_Email_Enable_All.EditValue.ToString
            Case "T"
                For index_int As Integer = 0 To GV_List.RowCount - 1
                    GV_List.SetRowCellValue(index_int, "Send Email", "T")
                Next
            Case "F"
                For index_int As Integer = 0 To GV_List.RowCount - 1
                    GV_List.SetRowCellValue(index_int, "Send Email", "F")
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Sets every grid row's "Send SMS" cell in the same way as the e-mail radio handler does.
    ''' </summary>
    Private Sub Radio_SMS_Enable_All_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Radio_SMS_Enable_All.EditValueChanged
        Select Case Radio_SMS_Enable_All.EditValue.ToString
            Case "T"
                For index_int As Integer = 0 To GV_List.RowCount - 1
                    GV_List.SetRowCellValue(index_int, "Send SMS", "T")
                Next
            Case "F"
                For index_int As Integer = 0 To GV_List.RowCount - 1
                    GV_List.SetRowCellValue(index_int, "Send SMS", "F")
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Sends to all chosen customers in one run. It collects the rows to send, checks each
    ''' channel's settings once, then loops over the rows with a progress bar. An exception stops
    ''' the remaining rows and is reported once, and the Finally block restores the UI.
    ''' </summary>
    Private Sub BTN_Mass_Send_Selected_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Mass_Send_Selected.ItemClick
        Try

            If XtraMessageBox.Show("Μαζική Άποστολή Επιλεγμένων." & vbNewLine & "Θέλετε ξεκινήσει η αποστολή ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                Exit Sub
            End If

            'Σε περίπτωση Υπολοίπου ή Υπέρβασης Πίστωσης
            Dim Send_Email_Pelates As Boolean = False
            Dim Send_SMS_Pelates As Boolean = False

            Dim Selected_Custommers_List As New List(Of Integer)

            For index_int As Integer = 0 To GV_List.RowCount - 1
                ' A row qualifies for a channel when it has a balance or credit-overrun flag and
                ' that channel's send flag is "T". The same test is repeated inside the loop
                ' below.
                If (GV_List.GetRowCellValue(index_int, "Υπόλοιπο").ToString = "T" Or GV_List.GetRowCellValue(index_int, "Υπέρβαση Πίστωσης").ToString = "T") And GV_List.GetRowCellValue(index_int, "Send Email").ToString = "T" Then
                    Send_Email_Pelates = True
                    Selected_Custommers_List.Add(index_int)
                End If
                If (GV_List.GetRowCellValue(index_int, "Υπόλοιπο").ToString = "T" Or GV_List.GetRowCellValue(index_int, "Υπέρβαση Πίστωσης").ToString = "T") And GV_List.GetRowCellValue(index_int, "Send SMS").ToString = "T" Then
                    Send_SMS_Pelates = True
                    Selected_Custommers_List.Add(index_int)
                End If
            Next
            ' A row picked for both e-mail and SMS is added twice. For example, the list [3, 3, 5]
            ' becomes [3, 5], keeping the first-seen order, so each customer is processed and
            ' counted once.
            Selected_Custommers_List = Selected_Custommers_List.Distinct().ToList() 'Include System.Linq (Remove duplicates)

            ' The _Active flags disable a channel for the whole run while the other channel
            ' still proceeds.
            Dim Send_Email_Pelates_Active As Boolean = True
            Dim Send_SMS_Pelates_Active As Boolean = True

            If Send_Email_Pelates Then
                ' The server check runs first, and the template switch is only checked while the
                ' channel is still active, so each channel shows at most one warning.
                If Not CType(Mod_Check_Settings.Mail_Server_Settings_Load(1)(0), Boolean) Then
                    XtraMessageBox.Show("Δεν θα εκτελεστεί αποστολή Email." & vbNewLine & vbNewLine &
                                        "Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον Mail Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με Mail Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Send_Email_Pelates_Active = False
                End If

                If Send_Email_Pelates_Active And Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath(0)) Then
                    XtraMessageBox.Show("Δεν θα εκτελεστεί αποστολή Email." & vbNewLine & vbNewLine &
                                        "Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Send_Email_Pelates_Active = False
                End If
            End If


            If Send_SMS_Pelates Then
                If Not CType(Mod_Check_Settings.SMS_Server_Settings_Load()(0), Boolean) Then
                    XtraMessageBox.Show("Δεν θα εκτελεστεί αποστολή SMS." & vbNewLine & vbNewLine &
                                        "Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον SMS Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με SMS Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Send_SMS_Pelates_Active = False
                End If

                If Send_SMS_Pelates_Active And Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath(5)) Then
                    XtraMessageBox.Show("Δεν θα εκτελεστεί αποστολή SMS." & vbNewLine & vbNewLine &
                                        "Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Send_SMS_Pelates_Active = False
                End If
            End If

            ProgressBarControl1.Position = 0
            ProgressBarControl1.Properties.Minimum = 0
            ' The maximum equals the number of distinct rows, and the loop steps the bar by 1 per
            ' row, so it reaches 100% after the last customer.
            ProgressBarControl1.Properties.Maximum = Selected_Custommers_List.Count
            ProgressBarControl1.Properties.PercentView = True
            ProgressBarControl1.Properties.Step = 1

            ProgressPanel1.Visible = True
            ProgressBarControl1.Visible = True
            ProgressBarControl1.BringToFront()

            For Each Rowhandle_int As Integer In Selected_Custommers_List

                Dim index_NEW As Integer = Array.IndexOf(Kwd_Pelath_Array, CType(GV_List.GetRowCellValue(Rowhandle_int, "Κωδ."), Integer))
                ' Both channels' placeholders and "Pending" cells are reset for every listed row,
                ' even when that row goes out on only one channel.
                Mail_Result_Array(index_NEW) = "__:__:__"
                SMS_Result_Array(index_NEW) = "__:__:__"

                GV_List.SetRowCellValue(Rowhandle_int, "Email Result", "Pending")
                GV_List.SetRowCellValue(Rowhandle_int, "SMS Result", "Pending")

                ' The row's own send flag and status flags are checked again, because a row in the
                ' list may have been selected for the other channel only.
                If Send_Email_Pelates_Active And GV_List.GetRowCellValue(Rowhandle_int, "Send Email").ToString = "T" And (GV_List.GetRowCellValue(Rowhandle_int, "Υπόλοιπο").ToString = "T" Or GV_List.GetRowCellValue(Rowhandle_int, "Υπέρβαση Πίστωσης").ToString = "T") Then
                    Send_Result = "Pending"

                    Fr_Prepare_Kartela(Rowhandle_int)

                    ' Show then Hide runs the statement form's load logic without leaving a window
                    ' on screen.
                    Kartela_pelath.Show()
                    Kartela_pelath.Hide()
                    ' The card stays loaded from the first customer on, so it is refreshed for this one.
                    Kartela_pelath.BTN_Refresh.PerformClick()
                    ' In bulk the e-mail goes out directly, as the SMS below does, without the Send_Email
                    ' dialog: with what the row's send button puts into that dialog.
                    Send_Result = Mod_Mail_Functions.Send_Email(1, GV_List.GetRowCellValue(Rowhandle_int, "Κωδ.").ToString, "Pelaths",
                                                                GV_List.GetRowCellValue(Rowhandle_int, "Email Λογιστηρίου").ToString, List_Apostoles_Euresh_Stoixeiwn_ERP(4).ToString,
                                                                List_Apostoles_Oikonomikh_Kartela_Pelath(1).ToString,
                                                                List_Apostoles_Oikonomikh_Kartela_Pelath(If(GV_List.GetRowCellValue(Rowhandle_int, "Υπόλοιπο").ToString = "T", 2, 7)).ToString, Kartela_pelath.Fr_Export_Report_PDF())
                    ' The grid cell and the array slot are updated only when the call returned
                    ' something other than "Pending", using the same success-phrase test as the
                    ' single-row handlers.
                    If Not Send_Result = "Pending" Then
                        GV_List.SetRowCellValue(Rowhandle_int, "Email Result", If(Send_Result.Contains("Επιτυχημένη Αποστολή"), "T", "F"))
                        Mail_Result_Array(index_NEW) = DateTime.Now.ToString("H:mm:ss")
                    End If
                End If

                If Send_SMS_Pelates_Active And GV_List.GetRowCellValue(Rowhandle_int, "Send SMS").ToString = "T" And (GV_List.GetRowCellValue(Rowhandle_int, "Υπόλοιπο").ToString = "T" Or GV_List.GetRowCellValue(Rowhandle_int, "Υπέρβαση Πίστωσης").ToString = "T") Then
                    Send_Result = "Pending"

                    ' Unlike the e-mail branch, the SMS is built from Fr_Prepare_SMS alone, with
                    ' no card form involved.
                    Send_Result = Mod_SMS_Functions.Send_SMS(GV_List.GetRowCellValue(Rowhandle_int, "Κωδ.").ToString,
                                               "Pelaths",
                                               GV_List.GetRowCellValue(Rowhandle_int, "Τηλέφωνο Λογιστηρίου").ToString,
                                               Fr_Prepare_SMS(Rowhandle_int))

                    If Not Send_Result = "Pending" Then
                        GV_List.SetRowCellValue(Rowhandle_int, "SMS Result", If(Send_Result.Contains("Επιτυχημένη Αποστολή"), "T", "F"))
                        SMS_Result_Array(index_NEW) = DateTime.Now.ToString("H:mm:ss")
                    End If
                End If

                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Refresh()
                ' DoEvents lets the form repaint and handle input between customers while the loop
                ' runs on the UI thread.
                Application.DoEvents()

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Mass_Send_Selected_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Kartela_pelath is disposed here, whereas the single-row handler only closes it. The
            ' grid and the ribbon are then enabled again, whether the run finished or failed.
            Kartela_pelath.Dispose()
            ProgressPanel1.Visible = False
            ProgressBarControl1.Visible = False
            Grid_List.Enabled = True
            RibbonControl1.Enabled = True
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the send-history dialog, filtered to the focused customer, the "Pelaths" type and the
    ''' current user. The date range runs from January 1 of the current year up to now.
    ''' </summary>
    Private Sub Grid_Result_Checkbox_MouseDown(ByVal sender As Object, ByVal e As EventArgs)
        Email_SMS_Result.Combo_Date_Apo.EditValue = New Date(DateTime.Now.Year, 1, 1)
        Email_SMS_Result.Combo_Date_Ews.EditValue = DateTime.Now
        Email_SMS_Result.Combo_Epwnymia.EditValue = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString
        Email_SMS_Result.Combo_Synallassomenos_Type.EditValue = "Pelaths"
        Email_SMS_Result.Combo_Xrhsths.EditValue = MainForm.Username
        Email_SMS_Result.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves each grid view's layout under this form's name and the view's name before the form is
    ''' disposed.
    ''' </summary>
    Private Sub Ypoloipa_pelatwn_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each View In Grid_List.ViewCollection
            Try
                Dim strm As New MemoryStream()
                ' A view that is not a BandedGridView makes TryCast return Nothing, so this call
                ' throws. The empty Catch then skips that view and saving continues with the rest.
                TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(strm)
                Save_Grid_Layout(Me.Name, TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, strm.ToArray())
            Catch ex As Exception
                'Do Nothing
            End Try
        Next
        ' The form is disposed explicitly once all layouts are saved.
        Me.Dispose()
    End Sub

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

    End Class

End Class
