' Edits the email and SMS sending settings: the field code chosen in each of four lookup editors,
' email and SMS CC values, the mail subject, the SMS text, a DOCX mail body and two report
' layouts. On load, Load_Default_Values binds each lookup editor to an option table, and only then
' are the stored choices applied. Settings live in two database rows. Row '1' of
' m0_settings_pedia_apostolwn holds the field choices and CC values. Row '2' of
' m0_settings_apostoles_email_sms holds the user's texts, body and layouts, while row '1' of that
' table supplies the built-in layouts that the Restore buttons copy into row '2'. Every save first
' checks whether its target row exists and then issues an UPDATE or an INSERT.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraReports.UI
Public Class Settings_Apostoles

    ''' <summary>
    ''' Holds the four option tables the lookup editors use as DataSource; it lives as long as the
    ''' form, so those bindings stay valid, and each table is named so Load_Default_Values can find
    ''' and replace it.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' The option tables must be bound before EditValue is set, so that the stored codes match rows
    ''' of each editor's DataSource.
    ''' </summary>
    Private Sub Settings_Apostoles_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Load_Default_Values catches and reports its own errors, so a failed query does not
            ' stop the stored values below from being applied, only to editors without options.
            Load_Default_Values()
            ' The list is read by position: 0 to 3 are the codes for the Pel email, Pel SMS, Prom
            ' email and Prom SMS lookups, 4 and 5 the email and SMS CC texts; a list with fewer
            ' than six items throws, the Catch below reports it, and subject and SMS text are then
            ' not loaded.
            Dim TMP_Array As List(Of String) = Mod_Check_Settings.Apostoles_Euresh_Stoixeiwn_ERP()
            LUE_Pel_Email.EditValue = TMP_Array(0).ToString
            LUE_Pel_SMS.EditValue = TMP_Array(1).ToString
            LUE_Prom_Email.EditValue = TMP_Array(2).ToString
            LUE_Prom_SMS.EditValue = TMP_Array(3).ToString
            TXT_Email_Address_CC.Text = TMP_Array(4).ToString
            TXT_SMS_CC.Text = TMP_Array(5).ToString

            ' Empty stored subject or SMS text is skipped, so the boxes keep the text they already
            ' had instead of being cleared.
            TMP_Array = Mod_Check_Settings.Apostoles_Euresh_stoixweiwn_email_sms()
            If TMP_Array(0).ToString <> "" Then
                TXT_Mail_Subject.Text = TMP_Array(0).ToString
            End If
            If TMP_Array(1).ToString <> "" Then
                TXT_SMS_Message.Text = TMP_Array(1).ToString
            End If


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Apostoles_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one two-column table per lookup editor, where Πεδίο is the code that gets stored and
    ''' Περιγραφή the text shown. Each query unions fixed rows with rows from a98 (Pel editors) or
    ''' a99 (Prom editors) whose p01 equals one of four labels; a label with no matching row yields
    ''' no option. p02 is appended in brackets only when it differs from p01: p01 'Λεκτικό 1' with
    ''' p02 'X' shows 'Λεκτικό 1 (X)', with p02 'Λεκτικό 1' just 'Λεκτικό 1'.
    ''' </summary>
    Private Sub Load_Default_Values()
        Try
            Dim TMP_SQL As String = ""

            ' Email options: one fixed 'p01' row labelled Email, plus the pd10 to pd13 rows taken
            ' from a98.
            TMP_SQL = "
                SELECT 'p01' AS `Πεδίο`, 'Email' AS `Περιγραφή`
                UNION
                SELECT 'pd10' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 1'
                UNION
                SELECT 'pd11' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 2'
                UNION
                SELECT 'pd12' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 3'
                UNION
                SELECT 'pd13' AS `Πεδίο`, CONCAT(p01, IF(TRIM(p01<>p02), CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 4'"

            ' DataSet.Tables.Add throws on a duplicate table name, so a table left by an earlier
            ' call is removed before the fresh one is added.
            If TMP_DataSet.Tables.Contains("Pelates_Pedia_Email") Then TMP_DataSet.Tables.Remove("Pelates_Pedia_Email")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_SQL, "Pelates_Pedia_Email"))

            ' ValueMember decides what EditValue holds and what BTN_OK_Click stores; DisplayMember
            ' only affects what the user sees in the list.
            LUE_Pel_Email.Properties.DisplayMember = "Περιγραφή"
            LUE_Pel_Email.Properties.ValueMember = "Πεδίο"
            LUE_Pel_Email.Properties.DataSource = TMP_DataSet.Tables("Pelates_Pedia_Email")

            ' Same shape as the query above, but the pd rows come from a99, for the Prom email
            ' editor.
            TMP_SQL = "
                SELECT 'p01' AS `Πεδίο`, 'Email' AS `Περιγραφή`
                UNION
                SELECT 'pd10' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 1'
                UNION
                SELECT 'pd11' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 2'
                UNION
                SELECT 'pd12' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 3'
                UNION
                SELECT 'pd13' AS `Πεδίο`, CONCAT(p01, IF(TRIM(p01<>p02), CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 4'"

            If TMP_DataSet.Tables.Contains("Promhtheytes_Pedia_Email") Then TMP_DataSet.Tables.Remove("Promhtheytes_Pedia_Email")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_SQL, "Promhtheytes_Pedia_Email"))

            LUE_Prom_Email.Properties.DisplayMember = "Περιγραφή"
            LUE_Prom_Email.Properties.ValueMember = "Πεδίο"
            LUE_Prom_Email.Properties.DataSource = TMP_DataSet.Tables("Promhtheytes_Pedia_Email")

            ' SMS options: five fixed rows for codes p8, p9, p10, p43 and p44, labelled as phone
            ' numbers, followed by the pd10 to pd13 rows from a98.
            TMP_SQL = "
                SELECT 'p8' AS `Πεδίο`, 'Τηλέφωνο 1' AS `Περιγραφή`
                UNION
                SELECT 'p9' AS `Πεδίο`, 'Τηλέφωνο 2' AS `Περιγραφή`
                UNION
                SELECT 'p10' AS `Πεδίο`, 'Τηλέφωνο FAX' AS `Περιγραφή`
                UNION
                SELECT 'p43' AS `Πεδίο`, 'Τηλέφωνο Παράδοσης 1' AS `Περιγραφή`
                UNION
                SELECT 'p44' AS `Πεδίο`, 'Τηλέφωνο Παράδοσης 2' AS `Περιγραφή`
                UNION
                SELECT 'pd10' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 1'
                UNION
                SELECT 'pd11' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 2'
                UNION
                SELECT 'pd12' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 3'
                UNION
                SELECT 'pd13' AS `Πεδίο`, CONCAT(p01, IF(TRIM(p01<>p02), CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a98 WHERE p01 = 'Λεκτικό 4'"

            If TMP_DataSet.Tables.Contains("Pelates_Pedia_SMS") Then TMP_DataSet.Tables.Remove("Pelates_Pedia_SMS")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_SQL, "Pelates_Pedia_SMS"))

            LUE_Pel_SMS.Properties.DisplayMember = "Περιγραφή"
            LUE_Pel_SMS.Properties.ValueMember = "Πεδίο"
            LUE_Pel_SMS.Properties.DataSource = TMP_DataSet.Tables("Pelates_Pedia_SMS")

            ' Same list as the Pel SMS options, with the pd rows taken from a99 instead of a98.
            TMP_SQL = "
                SELECT 'p8' AS `Πεδίο`, 'Τηλέφωνο 1' AS `Περιγραφή`
                UNION
                SELECT 'p9' AS `Πεδίο`, 'Τηλέφωνο 2' AS `Περιγραφή`
                UNION
                SELECT 'p10' AS `Πεδίο`, 'Τηλέφωνο FAX' AS `Περιγραφή`
                UNION
                SELECT 'p43' AS `Πεδίο`, 'Τηλέφωνο Παράδοσης 1' AS `Περιγραφή`
                UNION
                SELECT 'p44' AS `Πεδίο`, 'Τηλέφωνο Παράδοσης 2' AS `Περιγραφή`
                UNION
                SELECT 'pd10' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 1'
                UNION
                SELECT 'pd11' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 2'
                UNION
                SELECT 'pd12' AS `Πεδίο`, CONCAT(p01, IF(p01<>p02, CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 3'
                UNION
                SELECT 'pd13' AS `Πεδίο`, CONCAT(p01, IF(TRIM(p01<>p02), CONCAT(' (', p02, ')'), '')) AS `Περιγραφή` FROM [PEG_DB].a99 WHERE p01 = 'Λεκτικό 4'"

            ' The table name must be spelled identically in Contains, Remove, Add and the
            ' DataSource lookup below, or the editor binds to Nothing.
            If TMP_DataSet.Tables.Contains("Promhtheyes_Pedia_SMS") Then TMP_DataSet.Tables.Remove("Promhtheyes_Pedia_SMS")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_SQL, "Promhtheyes_Pedia_SMS"))

            LUE_Prom_SMS.Properties.DisplayMember = "Περιγραφή"
            LUE_Prom_SMS.Properties.ValueMember = "Πεδίο"
            LUE_Prom_SMS.Properties.DataSource = TMP_DataSet.Tables("Promhtheyes_Pedia_SMS")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Load_Default_Values)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the stored DOCX mail body from row '2' into the editor form and shows it modally. The
    ''' result is written back only when the editor has set Do_Save and Doc_Stream_Bytes is not
    ''' Nothing.
    ''' </summary>
    Private Sub BTN_Mail_Message_Edit_Click(sender As Object, e As EventArgs) Handles BTN_Mail_Message_Edit.Click

        Try

            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT Email_Mynhma FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
            ' A missing or empty stored body is not handed to the editor, so it opens with
            ' whatever Doc_Stream_Bytes it already holds.
            If TMP_ByteArray IsNot Nothing AndAlso TMP_ByteArray.Length > 0 Then
                Settings_Editor_DOCX.Doc_Stream_Bytes = TMP_ByteArray
            End If

            Settings_Editor_DOCX.ShowDialog()

            If Settings_Editor_DOCX.Do_Save AndAlso Settings_Editor_DOCX.Doc_Stream_Bytes IsNot Nothing Then
                ' RETURN_SINGLE_VALUE gives "2" only when row '2' exists; any other result,
                ' including no row, leads to an INSERT that creates it.
                Dim TMP_Value As String = Mod_SQL_Functions.RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
                Dim TMP_SQL As String = ""

                If TMP_Value = "2" Then
                    TMP_SQL = "UPDATE [DEM_DB].m0_settings_apostoles_email_sms SET
                            Email_Mynhma = @ImageStream, 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() &
"WHERE nr01 = '2'"
                Else
                    TMP_SQL = "INSERT INTO [DEM_DB].m0_settings_apostoles_email_sms (nr01, Email_Mynhma, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
                            '2',                             
                            @ImageStream, 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & ");"
                End If

                ' The document bytes are passed separately from the SQL text, to fill the
                ' @ImageStream placeholder.
                Mod_SQL_Functions.DATABASE_UPDATE_WITH_IMAGE(TMP_SQL, Settings_Editor_DOCX.Doc_Stream_Bytes)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Mail_Message_Edit_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after success and after errors alike; because Settings_Editor_DOCX is a default
            ' form instance, the next access after Dispose gets a new form, so each click starts
            ' with a fresh editor.
            Settings_Editor_DOCX.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Previews the body through the editor form's RichEditControl1 without showing that form,
    ''' reading the bytes as OpenXml (DOCX). Only Nothing counts as no message here, so an empty
    ''' array still reaches LoadDocument.
    ''' </summary>
    Private Sub BTN_Mail_Message_Preview_Click(sender As Object, e As EventArgs) Handles BTN_Mail_Message_Preview.Click

        Try

            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT Email_Mynhma FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
            If TMP_ByteArray IsNot Nothing Then
                Settings_Editor_DOCX.Doc_Stream_Bytes = TMP_ByteArray
                Settings_Editor_DOCX.RichEditControl1.LoadDocument(TMP_ByteArray, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                Settings_Editor_DOCX.RichEditControl1.ShowPrintPreview()
            Else
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει μήνημα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Mail_Message_Preview_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Report_Kartela_Analytikh_Edit_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Analytikh_Edit.Click

        Fr_Edit_Report("Email_Kartela_Analytikh", "Αναλυτικής")

    End Sub

    Private Sub BTN_Report_Kartela_Synoptikh_Edit_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Synoptikh_Edit.Click

        Fr_Edit_Report("Email_Kartela_Synoptikh", "Συνοπτικής")

    End Sub

    ''' <summary>
    ''' Shared by both layout Edit buttons. Targed_Column picks the column of row '2'. Report_Name
    ''' fills the designer title and, when no layout is stored, picks the Restore button to click:
    ''' 'Αναλυτικής' gives the analytic one, any other value the synoptic one. The column name is
    ''' concatenated into the SQL, so only the fixed names passed by the click handlers belong here.
    ''' </summary>
    Private Sub Fr_Edit_Report(Targed_Column As String, Report_Name As String)

        Try

            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT " & Targed_Column & " FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
            If TMP_ByteArray IsNot Nothing AndAlso TMP_ByteArray.Length > 0 Then
                Dim Tmp_MemStra_Paragr As New MemoryStream(TMP_ByteArray)

                Dim Rep As New XtraReport
                Rep.LoadLayout(Tmp_MemStra_Paragr)
                Rep.DisplayName = "Μακέτα " & Report_Name & " Καρτέλας Οικονομικών"

                Dim Rep_Tool As New ReportDesignTool(Rep)
                ' The designer dialog blocks until closed and the save question comes afterwards;
                ' answering No drops the designer's edits, because Rep is kept nowhere else.
                Rep_Tool.ShowDesignerDialog(GetActiveLookAndFeel)

                If XtraMessageBox.Show(Me, "Να αποθηκευτούν οι αλλαγές ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim ReportStream As New MemoryStream()
                    ' SaveLayoutToXml writes the layout as XML, which LoadLayout reads back on the
                    ' next edit or preview.
                    Rep.SaveLayoutToXml(ReportStream)

                    Fr_Save_Reports_To_DB(Targed_Column, ReportStream.ToArray)
                End If

            Else

                ' Accepting runs the Restore handler, which copies the built-in layout into row
                ' '2' but does not open the designer, so the user has to click Edit again.
                If XtraMessageBox.Show(Me, "Δεν έχετε σχεδιάσει καμία μακέτα. Θέλετε να φορτωθεί η προεγκατεστημένη ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If Report_Name = "Αναλυτικής" Then
                        BTN_Report_Kartela_Analytikh_Restore.PerformClick()
                    Else
                        BTN_Report_Kartela_Synoptikh_Restore.PerformClick()
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Report)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Report_Kartela_Analytikh_Preview_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Analytikh_Preview.Click

        Fr_Preview_Report("Email_Kartela_Analytikh", "Αναλυτικής")

    End Sub

    Private Sub BTN_Report_Kartela_Synoptikh_Preview_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Synoptikh_Preview.Click

        Fr_Preview_Report("Email_Kartela_Synoptikh", "Συνοπτικής")

    End Sub

    ''' <summary>
    ''' Uses the same lookup and the same empty-layout fallback as Fr_Edit_Report, but shows a print
    ''' preview of the stored layout instead of the designer and never saves.
    ''' </summary>
    Private Sub Fr_Preview_Report(Targed_Column As String, Report_Name As String)

        Try

            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT " & Targed_Column & " FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
            If TMP_ByteArray IsNot Nothing AndAlso TMP_ByteArray.Length > 0 Then
                Dim Tmp_MemStra_Paragr As New MemoryStream(TMP_ByteArray)

                Dim Rep As New XtraReport
                Rep.LoadLayout(Tmp_MemStra_Paragr)
                ' The preview title is built from the column name, not from Report_Name.
                Rep.DisplayName = "Μακέτα Αποστολής " & Targed_Column & " Καρτέλας"

                Dim Print_Tool As New ReportPrintTool(Rep, False)
                Print_Tool.ShowPreview()
            Else

                If XtraMessageBox.Show(Me, "Δεν έχετε σχεδιάσει καμία μακέτα. Θέλετε να φορτωθεί η προεγκατεστημένη ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If Report_Name = "Αναλυτικής" Then
                        BTN_Report_Kartela_Analytikh_Restore.PerformClick()
                    Else
                        BTN_Report_Kartela_Synoptikh_Restore.PerformClick()
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Preview_Report)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the built-in analytic layout from row '1' into the user's row '2', replacing any
    ''' layout the user designed.
    ''' </summary>
    Private Sub BTN_Report_Kartela_Analytikh_Restore_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Analytikh_Restore.Click

        Try
            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT Email_Kartela_Analytikh FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '1'")

            If TMP_ByteArray IsNot Nothing AndAlso TMP_ByteArray.Length > 0 Then
                ' Fr_Save_Reports_To_DB shows its own message and rethrows, so on failure control
                ' jumps to the Catch below and the success message is skipped.
                Fr_Save_Reports_To_DB("Email_Kartela_Analytikh", TMP_ByteArray)
                XtraMessageBox.Show(Me, "Η προεγκατεστημένη μακέτα φορτώθηκε επιτυχώς.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show(Me, "Δεν βρέθηκε προεγκατεστημένη μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Report_Kartela_Analytikh_Restore_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the analytic restore, for the synoptic layout column.
    ''' </summary>
    Private Sub BTN_Report_Kartela_Synoptikh_Restore_Click(sender As Object, e As EventArgs) Handles BTN_Report_Kartela_Synoptikh_Restore.Click

        Try
            Dim TMP_ByteArray As Byte() = Mod_SQL_Functions.RETURN_BYTES("SELECT Email_Kartela_Synoptikh FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '1'")

            If TMP_ByteArray IsNot Nothing AndAlso TMP_ByteArray.Length > 0 Then
                ' A failed save rethrows into the Catch below, so the user sees two error messages
                ' and no success message.
                Fr_Save_Reports_To_DB("Email_Kartela_Synoptikh", TMP_ByteArray)
                XtraMessageBox.Show(Me, "Η προεγκατεστημένη μακέτα φορτώθηκε επιτυχώς.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show(Me, "Δεν βρέθηκε προεγκατεστημένη μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Report_Kartela_Synoptikh_Restore_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes layout bytes into Targed_Column of row '2'. It updates the row when present and
    ''' otherwise inserts it with only nr01, that column and the rem columns. Its Catch reports and
    ''' then rethrows, so every caller needs its own Try.
    ''' </summary>
    Private Sub Fr_Save_Reports_To_DB(Targed_Column As String, Stream_Bytes As Byte())

        Try
            Dim TMP_Value As String = Mod_SQL_Functions.RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")
            Dim TMP_SQL As String = ""

            If TMP_Value = "2" Then
                ' The SET list ends in a comma, so GET_REM_For_ERP_Update must supply the
                ' remaining assignments, and the text before WHERE.
                TMP_SQL = "UPDATE [DEM_DB].m0_settings_apostoles_email_sms SET " & Targed_Column & " = @ImageStream, 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() &
"WHERE nr01 = '2'"
            Else
                ' The six rem columns named here are filled by GET_REM_For_ERP_Insert, so this
                ' list and that fragment must keep the same order.
                TMP_SQL = "INSERT INTO [DEM_DB].m0_settings_apostoles_email_sms (nr01, " & Targed_Column & ", remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
                            '2',                             
                            @ImageStream, 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & ");"
            End If
            Mod_SQL_Functions.DATABASE_UPDATE_WITH_IMAGE(TMP_SQL, Stream_Bytes)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Save_Reports_To_DB)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Saves in two independent steps: first the field choices and CC values into row '1' of
    ''' m0_settings_pedia_apostolwn, then the subject and SMS text into row '2' of
    ''' m0_settings_apostoles_email_sms. A failure in the first step is reported but does not stop
    ''' the second, and the form closes only when the second succeeds.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try
            Dim TMP_Value As String = Mod_SQL_Functions.RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_pedia_apostolwn WHERE nr01 = '1'")

            If TMP_Value = "1" Then
                ' A lookup with no selection (EditValue Nothing) is stored as an empty string.
                ' Every value goes through EscapeSTR because it is concatenated into the SQL text
                ' rather than passed as a parameter.
                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_pedia_apostolwn SET 
pel_email  = '" & Mod_Functions.EscapeSTR(If(LUE_Pel_Email.EditValue Is Nothing, "", LUE_Pel_Email.EditValue.ToString)) & "', 
pel_sms    = '" & Mod_Functions.EscapeSTR(If(LUE_Pel_SMS.EditValue Is Nothing, "", LUE_Pel_SMS.EditValue.ToString)) & "', 
prom_email = '" & Mod_Functions.EscapeSTR(If(LUE_Prom_Email.EditValue Is Nothing, "", LUE_Prom_Email.EditValue.ToString)) & "', 
prom_sms   = '" & Mod_Functions.EscapeSTR(If(LUE_Prom_SMS.EditValue Is Nothing, "", LUE_Prom_SMS.EditValue.ToString)) & "', 
cc_email   = '" & Mod_Functions.EscapeSTR(TXT_Email_Address_CC.Text) & "', 
cc_sms     = '" & Mod_Functions.EscapeSTR(TXT_SMS_CC.Text) & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() &
"WHERE nr01 = '1'")
            Else
                Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_pedia_apostolwn (
                        nr01, pel_email, pel_sms, prom_email, prom_sms, cc_email, cc_sms,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'1', 
'" & Mod_Functions.EscapeSTR(If(LUE_Pel_Email.EditValue Is Nothing, "", LUE_Pel_Email.EditValue.ToString)) & "', 
'" & Mod_Functions.EscapeSTR(If(LUE_Pel_SMS.EditValue Is Nothing, "", LUE_Pel_SMS.EditValue.ToString)) & "', 
'" & Mod_Functions.EscapeSTR(If(LUE_Prom_Email.EditValue Is Nothing, "", LUE_Prom_Email.EditValue.ToString)) & "', 
'" & Mod_Functions.EscapeSTR(If(LUE_Prom_SMS.EditValue Is Nothing, "", LUE_Prom_SMS.EditValue.ToString)) & "', 
'" & Mod_Functions.EscapeSTR(TXT_Email_Address_CC.Text) & "', 
'" & Mod_Functions.EscapeSTR(TXT_SMS_CC.Text) & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & ");")
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Pedia_ERP_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            ' An UPDATE here sets only Email_Thema and SMS_Message, so the DOCX body and the
            ' layouts stored in the same row keep their values.
            Dim TMP_Value As String = Mod_SQL_Functions.RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'")

            If TMP_Value = "2" Then
                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_apostoles_email_sms SET 
Email_Thema  = '" & Mod_Functions.EscapeSTR(TXT_Mail_Subject.Text) & "', 
SMS_Message    = '" & Mod_Functions.EscapeSTR(TXT_SMS_Message.Text) & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() &
"WHERE nr01 = '2'")
            Else
                ' An INSERT here creates row '2' with only the two texts; the body and layout
                ' columns are filled by their own edit and restore buttons.
                Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_apostoles_email_sms (
                        nr01, Email_Thema, SMS_Message,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'2', 
'" & Mod_Functions.EscapeSTR(TXT_Mail_Subject.Text) & "', 
'" & Mod_Functions.EscapeSTR(TXT_SMS_Message.Text) & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & ");")
            End If

            ' Reached only when the second save did not throw; after an error the form stays open
            ' with the user's entries.
            MyBase.Close()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Pedia_ERP_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Closes without writing anything; body and layout changes were already stored when confirmed
    ''' through their own buttons.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        MyBase.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form as it closes, so any later use of this form needs a new instance.
    ''' </summary>
    Private Sub Settings_Apostoles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

End Class
