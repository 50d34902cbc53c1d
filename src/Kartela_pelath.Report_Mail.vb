' Builds a printable statement from the rows shown in GV_List, merges it with a stored layout and
' the customer's details, exports it to a PDF in the temp folder, and hands that file to the
' Send_Email dialog. A second handler fills the Send_SMS dialog with a templated message instead.
' Both send handlers first check that the matching server and send settings are enabled, and both
' read the first row of the "Stoixeia_Pelath" table in TMP_DataSet, so that table must hold the
' selected customer before either runs. Fr_Load_Report stores its result in the form's Report
' field, which Fr_Export_Report_PDF then exports, so the load must come first. The file also opens
' a results dialog for the selected customer, resets two toggles on closing, and defines a small
' control that asks whether to export only the parent list or the child lists too.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraLayout
Imports DevExpress.XtraReports.ReportGeneration

Partial Public Class Kartela_pelath
    Inherits DevExpress.XtraEditors.XtraForm

    '########################################################################################### Φόρτωσε την εκτύπωση και επεξεργασία αυτής
#Region "Φόρτωσε την εκτύπωση και επεξεργασία αυτής"
    ''' <summary>
    ''' Returns True only when Report holds a generated report with its layout and every parameter
    ''' set. On each failure path the user has already been shown a message and False is returned,
    ''' so callers need not show one.
    ''' </summary>
    Private Function Fr_Load_Report() As Boolean
        Try
            ' An empty grid would give a report with no rows, and the column summaries read
            ' further down would have nothing to total.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show("Η Λίστα Αποτελεσμάτων είναι άδεια...", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim Form_Layout_Bytes() As Byte
            ' The radio group picks which layout is loaded: "Αναλυτική" selects
            ' "Email_Kartela_Analytikh", and any other value selects the "Email_Kartela_Synoptikh"
            ' layout.
            If RDG_Provolh.EditValue.ToString = "Αναλυτική" Then
                Form_Layout_Bytes = Mod_SQL_Functions.Load_Form_Layout("Email_Kartela_Analytikh")
            Else
                Form_Layout_Bytes = Mod_SQL_Functions.Load_Form_Layout("Email_Kartela_Synoptikh")
            End If
            ' Nothing means no layout is stored under that name; continuing would make the
            ' MemoryStream constructor throw.
            If Form_Layout_Bytes Is Nothing Then
                XtraMessageBox.Show("Δεν βρέθηκε φόρμα εκτύπωσης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Dim report_options As New ReportGenerationOptions() With {.PrintVerticalLines = DevExpress.Utils.DefaultBoolean.True, .PrintHorizontalLines = DevExpress.Utils.DefaultBoolean.True}
            Report = ReportGenerator.GenerateReport(GV_List, report_options)
            Dim Tmp_Memory As New MemoryStream(Form_Layout_Bytes)
            ' The saved design is loaded after GenerateReport builds the table from the grid, and
            ' the named parameters set below are only looked up after it. A parameter name missing
            ' from the layout throws into the Catch.
            Report.LoadLayout(Tmp_Memory)
            ' Customer fields come from row 0 of "Stoixeia_Pelath"; an empty table throws here and
            ' ends in the Catch message.
            Report.Parameters("Stoixeia_Kwdikos").Value = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Κωδικός").ToString
            Report.Parameters("Stoixeia_Epwnymia").Value = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Επωνυμία").ToString
            Report.Parameters("Stoixeia_AFM").Value = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("ΑΦΜ").ToString
            Report.Parameters("Stoixeia_Dieythinsh").Value = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Διεύθυνση").ToString
            Report.Parameters("Analysh_Timologiwn").Value = CHK_View_Timologia.Checked
            Report.Parameters("Analysh_Deltiwn_Apostolhs").Value = CHK_View_Deltia_Apostolhs.Checked
            Report.Parameters("Analysh_Apodeiksewn_Eisprakshs").Value = CHK_View_Apodeikseis.Checked
            Report.Parameters("Analysh_Loipwn_Kinhsewn").Value = CHK_View_Loipes_Kinhseis.Checked
            ' Both of these parameters are fixed to True rather than taken from a control.
            Report.Parameters("Analysh_Kentriko").Value = True
            Report.Parameters("Analysh_Ypokatasthmata").Value = True
            ' Dates are passed as text, year first, then zero-padded month and day, using the
            ' culture's date separator. A null EditValue converts to DateTime.MinValue, giving
            ' year 0001.
            Report.Parameters("Hm_Apo").Value = Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd")
            Report.Parameters("Hm_Ews").Value = Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd")
            Report.Parameters("Hm_Ekdoshs").Value = DateTime.Now
            ' Joins the two TLS_Item_Orio_Pistwshs label texts with " / ", so "30" and "500" give
            ' "30 / 500".
            Report.Parameters("Orio_Pistwshs").Value = TLS_Item_Orio_Pistwshs_Hmeres.Text & " / " & TLS_Item_Orio_Pistwshs_Poso.Text
            Report.Parameters("Tropos_Eisprakshs").Value = TLS_Item_Tropos_Eisprakshs.Text

            ' Totals are taken from the summary items of the named grid columns. A name that is
            ' not a column of the grid gives Nothing and throws on .SummaryItem.
            Report.Parameters("Footer_Kathara_Periodou").Value = GV_List.Columns("Καθαρά").SummaryItem.SummaryValue
            Report.Parameters("Footer_FPA_Periodou").Value = GV_List.Columns("Φ.Π.Α").SummaryItem.SummaryValue
            Report.Parameters("Footer_Xrewseis_Periodou").Value = GV_List.Columns("Χρέωση").SummaryItem.SummaryValue
            Report.Parameters("Footer_Pistwseis_Periodou").Value = GV_List.Columns("Πίστωση").SummaryItem.SummaryValue
            Report.Parameters("Footer_Ypoloipo_Apo_Metafora_Enabled").Value = CHK_View_Ypoloipo_Apo_Metafora.Checked
            ' Balance labels hold text ending in " €". The suffix is stripped and CDbl parses the
            ' rest with the current culture, so "1.234,56 €" becomes 1234.56 where comma is the
            ' decimal mark. Text that will not parse throws into the Catch.
            Report.Parameters("Footer_Ypoloipo_Apo_Metafora").Value = CDbl(TLS_Item_Ypoloipo_Apo_Metafora.Text.Replace(" €", ""))
            Report.Parameters("Footer_Ypoloipo_Periodou").Value = CDbl(TLS_Item_Ypoloipo_Periodou.Text.Replace(" €", ""))
            Report.Parameters("Footer_Ypoloipo_Synolo").Value = CDbl(TLS_Item_Ypoloipo_Synoliko.Text.Replace(" €", ""))
            ' A non-empty filter panel means the grid shows a subset of rows. The same filter
            ' string is copied to the report so its rows match the screen, and the user is warned.
            If GV_List.FilterPanelText <> "" Then
                Report.FilterString = GV_List.ActiveFilterString
                XtraMessageBox.Show("Προσοχή! Η λίστα είναι φιλτραρισμένη. Δεν περιλαμβάνει όλες τις εγγραφές.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα κατά την φόρτωση της φόρμας Report (Fr_Load_Report)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>The report of Fr_Load_Report exported to a PDF file in the temp folder, for the e-mail; "" when the report
    ''' cannot be loaded (the user has been told).</summary>
    Friend Function Fr_Export_Report_PDF() As String
        If Not Fr_Load_Report() Then Return ""
        ' The path depends only on the customer code, so repeated exports for the same customer
        ' reuse one temp file name.
        Dim File_Name As String = Path.Combine(Path.GetTempPath(), "Kartela_" & TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Κωδικός").ToString & ".pdf")
        Report.ExportToPdf(File_Name)
        Return File_Name
    End Function
#End Region

    '########################################################################################### Στείλε Καρτέλα με mail
#Region "Στείλε Καρτέλα με mail"
    ''' <summary>
    ''' Checks run in this order: mail server enabled, e-mail sending for this statement enabled,
    ''' grid non-empty. Only then is the PDF exported and the Send_Email dialog filled and shown.
    ''' </summary>
    Private Sub BTN_Mail_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Mail_PDF.ItemClick
        Try
            ' Item(0) of the loaded settings acts as the enabled flag; CBool throws on a value it
            ' cannot convert, which the Catch reports.
            If Not CBool(Mail_Server_Settings_Load(1).Item(0)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον Mail Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με Mail Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' This list is read by position: 0 enables e-mail, 1 is the subject, 2 the body file
            ' name, 5 enables SMS and 6 is the SMS template.
            If Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath.Item(0)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show("Η λίστα αποτελεσμάτων είναι κενή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Fr_Export_Report_PDF repeats the empty-grid check, and "" means it has already shown
            ' the reason.
            Dim PDF_File As String = Fr_Export_Report_PDF()
            If PDF_File = "" Then Exit Sub

            '----------------------------------Στέλνει τον Παραλήπτη
            Send_Email.ΤΧΤ_Email_SendTo_Address.Text = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("E-mail").ToString
            '----------------------------------Στέλνει το CC
            Send_Email.ΤΧΤ_Email_SendTo_Address_CC.Text = List_Apostoles_Euresh_Stoixeiwn_ERP.Item(4).ToString
            '----------------------------------Στέλνει το Θέμα 
            Send_Email.TXT_Email_SendTo_Subject.Text = List_Apostoles_Oikonomikh_Kartela_Pelath.Item(1).ToString
            '----------------------------------Στέλνει το Όνομα του Αρχείου
            Send_Email.TXT_Body_FileName.Text = List_Apostoles_Oikonomikh_Kartela_Pelath.Item(2).ToString
            '----------------------------------Στέλνει την Καρτέλα σε PDF
            Send_Email.TXT_Attachment_FileName.Text = PDF_File
            '----------------------------------Στέλνει του Αριθμό Καρτέλας
            Send_Email.Synallassomenos_ID = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Κωδικός").ToString
            '----------------------------------Στέλνει του Τύπο Συναλασσόμενου
            Send_Email.Synallassomenos_Type = "Pelaths"

            ' Every field is filled before this modal call. Recipient and customer code come from
            ' the customer row, while the CC comes from position 4 of
            ' List_Apostoles_Euresh_Stoixeiwn_ERP rather than from this statement's list.
            Send_Email.ShowDialog()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Mail_PDF_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    '########################################################################################### Στείλε Καρτέλα με sms
#Region "Στείλε Καρτέλα με sms"
    ''' <summary>
    ''' Uses the same gate order as the mail handler, but an empty grid exits without a message and
    ''' no report is built. The message is the template at position 6 with its placeholders
    ''' replaced.
    ''' </summary>
    Private Sub BTN_SMS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_SMS.ItemClick
        Try
            If Not CBool(SMS_Server_Settings_Load().Item(0)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε την επικοινωνία με τον SMS Server (Ρυθμίσεις Επικοινωνίας -> Σύνδεση με SMS Server).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If Not CBool(List_Apostoles_Oikonomikh_Kartela_Pelath.Item(5)) Then
                XtraMessageBox.Show("Για να χρησιμοποιήσετε την δυνατότητα θα πρέπει να ρυθμίσετε τα πεδία αποστολών (Ρυθμίσεις Επικοινωνίας -> Ρυθμίσεις Αποστολής).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If GV_List.DataSource Is Nothing Then Exit Sub
            Dim Text As String = List_Apostoles_Oikonomikh_Kartela_Pelath.Item(6).ToString
            ' Replace leaves the text unchanged when a placeholder is absent, so templates may use
            ' any subset of the three tokens.
            Text = Text.Replace("[%HM%]", DateTime.Now.ToString("dd/MM/yyyy"))
            ' Every space is removed from the total balance label, so "1.234,56 €" goes into the
            ' message as "1.234,56€".
            Text = Text.Replace("[%YPOL%]", TLS_Item_Ypoloipo_Synoliko.Text.Replace(" ", ""))
            Text = Text.Replace("[%AFM%]", TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("ΑΦΜ").ToString)
            Send_SMS.TXT_SMS_Message.Text = Text
            ' The recipient number is the "SMS" column of the customer row.
            Send_SMS.TXT_SMS_To.Text = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("SMS").ToString
            Send_SMS.Synallassomenos_ID = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Κωδικός").ToString
            Send_SMS.Synallassomenos_Type = "Pelaths"
            Send_SMS.ShowDialog()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_SMS_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    '########################################################################################### Εμφανίζει το αποτέλεσμα των ενεργειών της φόρμας
#Region "Εμφανίζει το αποτέλεσμα των ενεργειών της φόρμας"
    ''' <summary>
    ''' Presets the results dialog to the selected customer, the "Pelaths" type, the logged-in user,
    ''' and the span from 1 January of the current year to now.
    ''' </summary>
    Private Sub BTN_Results_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Results.ItemClick
        ' IsNumeric rejects the empty string that a Nothing EditValue converts to, as well as any
        ' non-numeric text, so having no customer selected stops here.
        If Not IsNumeric(Convert.ToString(Combo_Epwnymia.EditValue)) Then
            XtraMessageBox.Show("Δεν έχετε επιλέξει πελάτη.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Email_SMS_Result.Combo_Date_Apo.EditValue = New DateTime(Date.Now.Year, 1, 1)
        Email_SMS_Result.Combo_Date_Ews.EditValue = DateTime.Now
        Email_SMS_Result.Combo_Epwnymia.EditValue = Combo_Epwnymia.EditValue.ToString
        Email_SMS_Result.Combo_Synallassomenos_Type.EditValue = "Pelaths"
        Email_SMS_Result.Combo_Xrhsths.EditValue = MainForm.Username
        Email_SMS_Result.ShowDialog()
    End Sub

#End Region

    '########################################################################################### Ελέγχει αν κλείνει η φόρμα για να βάλει ξανά την μεταβλητή: flag
#Region "Ελέγχει αν κλείνει η φόρμα για να βάλει ξανά την μεταβλητή: flag"
    ''' <summary>
    ''' Both toggles are unchecked before Dispose is called, while their controls still exist.
    ''' </summary>
    Private Sub Kartela_pelath_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        Me.Dispose()

    End Sub
#End Region

    '###########################################################################################
#Region "Custom Control: RadioGroup + Labels"
    ''' <summary>
    ''' Prompt content asking whether to export only the parent grid or the expanded child grids as
    ''' well; the caller reads the choice through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl
        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()
            Dim LayoutControl = New LayoutControl With {
                .Dock = DockStyle.Fill
            }

            ' ReadOnly fields may be reassigned here because this is the constructor; these
            ' instances replace the ones from the field initialisers.
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & ControlChars.CrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New LabelControl With {
                .Text = ""
            }
            ' "1" is preselected, so RDG_Value returns "1" unless the user picks the second item,
            ' which returns "2".
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }
            Question_Label3 = New LabelControl With {
                .Text = ""
            }
            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & ControlChars.CrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & ControlChars.CrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
                .ForeColor = System.Drawing.Color.Blue
            }
            RDG_Type.Properties.Items.AddRange({New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}, New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}})
            ' A single column stacks the two choices vertically.
            RDG_Type.Properties.Columns = 1

            ' Items are added top to bottom, and the blank labels add empty rows between the
            ' question, the choices and the notes.
            LayoutControl.AddItem(String.Empty, Question_Label1)
            LayoutControl.AddItem(String.Empty, Question_Label2)
            LayoutControl.AddItem(" ", RDG_Type)
            LayoutControl.AddItem(String.Empty, Question_Label3)
            LayoutControl.AddItem("  ", Question_Label4)

            Controls.Add(LayoutControl)
            ' Size is scaled from a 500 by 150 base using MainForm's ratios. For example, a
            ' Y_Ratio of 1.25 gives 187.5, which CInt rounds to the even value 188.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Always has a value, "1" or "2", because EditValue is set to "1" in the
                ' constructor before the user can change it.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
#End Region

End Class
