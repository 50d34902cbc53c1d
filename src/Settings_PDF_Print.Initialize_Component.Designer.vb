Partial Class Settings_PDF_Print
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_PDF_Print))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CB_Files_Auto_Delete_Days = New System.Windows.Forms.ComboBox()
        Me.CHK_Files_Auto_Delete = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CHK_Windows_Startup = New System.Windows.Forms.CheckBox()
        Me.CHK_Systray = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CHK_Eis_Email_Antigrafo = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Email_Antigrafo = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Email_Prwtotypo = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Email_Prwtotypo = New System.Windows.Forms.CheckBox()
        Me.CHK_Oth_Method_Print = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Print_Antigrafo = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Print_Antigrafo = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Method_SMS_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Method_SMS_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Method_Email_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Method_Email_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Method_Print_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Oth_Method_Print_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Method_Print_Auto_Exec = New System.Windows.Forms.CheckBox()
        Me.CHK_Eis_Print_Prwtotypo = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Print_Prwtotypo = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CHK_Eis_Method_SMS = New System.Windows.Forms.CheckBox()
        Me.CHK_Pwl_Method_SMS = New System.Windows.Forms.CheckBox()
        Me.GB_CountDown_Timer = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CHK_Manual_Exec_Timer = New System.Windows.Forms.CheckBox()
        Me.CB_Manual_Exec_Time = New System.Windows.Forms.ComboBox()
        Me.GR_Timer_Defaults = New System.Windows.Forms.GroupBox()
        Me.RB_Manual_Exec_Default_Method_No = New System.Windows.Forms.RadioButton()
        Me.RB_Manual_Exec_Default_Method_Yes = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RB_Manual_Exec_PDF_Preview_No = New System.Windows.Forms.RadioButton()
        Me.RB_Manual_Exec_PDF_Preview_Yes = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTN_Select_Path_For_New_Files = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Select_Path_For_Existed_Files = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Path_PDF_New = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Path_PDF_Existed = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CB_PDF_Scan_Interval = New System.Windows.Forms.ComboBox()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LB_Printer_Name = New System.Windows.Forms.ListBox()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RDG_Eis = New DevExpress.XtraEditors.RadioGroup()
        Me.RDG_Pwl = New DevExpress.XtraEditors.RadioGroup()
        Me.BTN_Eis_Load_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pwl_Load_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Eis_Check_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pwl_Check_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Eis_Edit_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pwl_Edit_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_Email_SendTo_Address = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXT_Email_Eis_Body_File = New System.Windows.Forms.TextBox()
        Me.TXT_Email_Pwl_Body_File = New System.Windows.Forms.TextBox()
        Me.TXT_Eis_Email_SendTo_Subject = New System.Windows.Forms.TextBox()
        Me.TXT_Pwl_Email_SendTo_Subject = New System.Windows.Forms.TextBox()
        Me.TXT_Email_SendTo_Address_CC = New System.Windows.Forms.TextBox()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CB_SMS_To_Number = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_Eis_SMS_Message = New System.Windows.Forms.TextBox()
        Me.TXT_Pwl_SMS_Message = New System.Windows.Forms.TextBox()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TXT_Ypoloipa_SMS_Ypervash = New System.Windows.Forms.TextBox()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.RDG_Email_Body_File_Kartela_Ypervash = New DevExpress.XtraEditors.RadioGroup()
        Me.TXT_Body_File_Kartela_Ypervash = New System.Windows.Forms.TextBox()
        Me.BTN_Edit_Report_Kartela_Ypervash = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Report_Kartela_Ypervash = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Load_Report_Kartela_Ypervash = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.BTN_Check_Report_Attachment_Synoptiko = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Load_Report_Attachment_Synoptiko = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Report_Attachment_Analytiko = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_Attachment_Synoptiko = New System.Windows.Forms.TextBox()
        Me.BTN_Edit_Report_Attachment_Synoptiko = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Load_Report_Attachment_Analytiko = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Report_Attachment_Analytiko = New DevExpress.XtraEditors.SimpleButton()
        Me.Chk_Ypoloipa_SendSMS_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.Chk_Ypoloipa_SendMail_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.TXT_Attachment_Analytiko = New System.Windows.Forms.TextBox()
        Me.TXT_Ypoloipa_Email_Subject = New System.Windows.Forms.TextBox()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.RDG_Email_Body_File = New DevExpress.XtraEditors.RadioGroup()
        Me.TXT_Ypoloipa_SMS = New System.Windows.Forms.TextBox()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Load_Report_Subject = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Report_Subject = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Edit_Report_Subject = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_Body_File = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CHK_Ypol_Mh_Energoi = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_Ypol_mhdeniko = New DevExpress.XtraEditors.CheckEdit()
        Me.Num_Ypol_Ews = New System.Windows.Forms.NumericUpDown()
        Me.Num_Ypol_Apo = New System.Windows.Forms.NumericUpDown()
        Me.Num_Per3 = New System.Windows.Forms.NumericUpDown()
        Me.Num_Per2 = New System.Windows.Forms.NumericUpDown()
        Me.Num_Per1 = New System.Windows.Forms.NumericUpDown()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.LB_PEG = New System.Windows.Forms.ListBox()
        Me.TXT_DB_Pass = New System.Windows.Forms.TextBox()
        Me.BTN_Check_Connection = New System.Windows.Forms.Button()
        Me.TXT_DB_User = New System.Windows.Forms.TextBox()
        Me.TXT_DB_Port = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_DB_Address = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XtraFolderBrowserDialog1 = New DevExpress.XtraEditors.XtraFolderBrowserDialog(Me.components)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GB_CountDown_Timer.SuspendLayout()
        Me.GR_Timer_Defaults.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TXT_Path_PDF_New.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Path_PDF_Existed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.RDG_Eis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDG_Pwl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.RDG_Email_Body_File_Kartela_Ypervash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.Chk_Ypoloipa_SendSMS_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Ypoloipa_SendMail_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDG_Email_Body_File.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CHK_Ypol_Mh_Energoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Ypol_mhdeniko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Ypol_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Ypol_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Per3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Per2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Per1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.MultiLine = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Size = New System.Drawing.Size(1220, 468)
        Me.XtraTabControl1.TabIndex = 43
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage5, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupBox13)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox11)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox1)
        Me.XtraTabPage1.ImageOptions.Image = CType(resources.GetObject("XtraTabPage1.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1218, 440)
        Me.XtraTabPage1.Text = "Γενικές Ρυθμίσεις"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label23)
        Me.GroupBox13.Controls.Add(Me.CB_Files_Auto_Delete_Days)
        Me.GroupBox13.Controls.Add(Me.CHK_Files_Auto_Delete)
        Me.GroupBox13.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox13.Location = New System.Drawing.Point(6, 111)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(500, 50)
        Me.GroupBox13.TabIndex = 46
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Διαγραφή παλιών αρχείων"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(159, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(229, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Ημέρες παραμονής αρχείων πριν τη διαγραφή:"
        '
        'CB_Files_Auto_Delete_Days
        '
        Me.CB_Files_Auto_Delete_Days.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Files_Auto_Delete_Days.Enabled = False
        Me.CB_Files_Auto_Delete_Days.FormattingEnabled = True
        Me.CB_Files_Auto_Delete_Days.Items.AddRange(New Object() {"30", "60", "90", "120", "150"})
        Me.CB_Files_Auto_Delete_Days.Location = New System.Drawing.Point(394, 21)
        Me.CB_Files_Auto_Delete_Days.Name = "CB_Files_Auto_Delete_Days"
        Me.CB_Files_Auto_Delete_Days.Size = New System.Drawing.Size(100, 21)
        Me.CB_Files_Auto_Delete_Days.TabIndex = 4
        '
        'CHK_Files_Auto_Delete
        '
        Me.CHK_Files_Auto_Delete.AutoSize = True
        Me.CHK_Files_Auto_Delete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Files_Auto_Delete.Location = New System.Drawing.Point(6, 24)
        Me.CHK_Files_Auto_Delete.Name = "CHK_Files_Auto_Delete"
        Me.CHK_Files_Auto_Delete.Size = New System.Drawing.Size(123, 17)
        Me.CHK_Files_Auto_Delete.TabIndex = 3
        Me.CHK_Files_Auto_Delete.Text = "Αυτόματη Διαγραφή"
        Me.CHK_Files_Auto_Delete.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CHK_Windows_Startup)
        Me.GroupBox6.Controls.Add(Me.CHK_Systray)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(51, 679)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(500, 48)
        Me.GroupBox6.TabIndex = 28
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Επιλογές Εκκίνησης"
        '
        'CHK_Windows_Startup
        '
        Me.CHK_Windows_Startup.AutoSize = True
        Me.CHK_Windows_Startup.Checked = True
        Me.CHK_Windows_Startup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Windows_Startup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Windows_Startup.Location = New System.Drawing.Point(6, 19)
        Me.CHK_Windows_Startup.Name = "CHK_Windows_Startup"
        Me.CHK_Windows_Startup.Size = New System.Drawing.Size(219, 17)
        Me.CHK_Windows_Startup.TabIndex = 50
        Me.CHK_Windows_Startup.Text = "Εκτέλεση με την εκκίνηση των Windows"
        Me.CHK_Windows_Startup.UseVisualStyleBackColor = True
        '
        'CHK_Systray
        '
        Me.CHK_Systray.AutoSize = True
        Me.CHK_Systray.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Systray.Location = New System.Drawing.Point(309, 20)
        Me.CHK_Systray.Name = "CHK_Systray"
        Me.CHK_Systray.Size = New System.Drawing.Size(185, 17)
        Me.CHK_Systray.TabIndex = 50
        Me.CHK_Systray.Text = "Statup Up Minimized (To Systray)"
        Me.CHK_Systray.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Controls.Add(Me.Label28)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Email_Antigrafo)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Email_Antigrafo)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Email_Prwtotypo)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Email_Prwtotypo)
        Me.GroupBox11.Controls.Add(Me.CHK_Oth_Method_Print)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Print_Antigrafo)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Print_Antigrafo)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Method_SMS_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Method_SMS_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Method_Email_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Method_Email_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Method_Print_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Oth_Method_Print_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Method_Print_Auto_Exec)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Print_Prwtotypo)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Print_Prwtotypo)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.Label11)
        Me.GroupBox11.Controls.Add(Me.Label12)
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Controls.Add(Me.Label36)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.Label32)
        Me.GroupBox11.Controls.Add(Me.Label29)
        Me.GroupBox11.Controls.Add(Me.Label24)
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Controls.Add(Me.CHK_Eis_Method_SMS)
        Me.GroupBox11.Controls.Add(Me.CHK_Pwl_Method_SMS)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox11.Location = New System.Drawing.Point(3, 170)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(889, 271)
        Me.GroupBox11.TabIndex = 45
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Επιλογή Μεθόδων Εκτέλεσης"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(6, 168)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 13)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Αποστολή με Email"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(6, 64)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Αποστολή με Email"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(6, 147)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(56, 13)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Εκτύπωση"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(6, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(56, 13)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "Εκτύπωση"
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.MistyRose
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Location = New System.Drawing.Point(6, 215)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(875, 6)
        Me.Label35.TabIndex = 36
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.Color.MistyRose
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(6, 110)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(875, 6)
        Me.Label28.TabIndex = 36
        '
        'CHK_Eis_Email_Antigrafo
        '
        Me.CHK_Eis_Email_Antigrafo.AutoSize = True
        Me.CHK_Eis_Email_Antigrafo.Location = New System.Drawing.Point(441, 168)
        Me.CHK_Eis_Email_Antigrafo.Name = "CHK_Eis_Email_Antigrafo"
        Me.CHK_Eis_Email_Antigrafo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Email_Antigrafo.TabIndex = 13
        Me.CHK_Eis_Email_Antigrafo.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Email_Antigrafo
        '
        Me.CHK_Pwl_Email_Antigrafo.AutoSize = True
        Me.CHK_Pwl_Email_Antigrafo.Location = New System.Drawing.Point(441, 64)
        Me.CHK_Pwl_Email_Antigrafo.Name = "CHK_Pwl_Email_Antigrafo"
        Me.CHK_Pwl_Email_Antigrafo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Email_Antigrafo.TabIndex = 13
        Me.CHK_Pwl_Email_Antigrafo.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Email_Prwtotypo
        '
        Me.CHK_Eis_Email_Prwtotypo.AutoSize = True
        Me.CHK_Eis_Email_Prwtotypo.Location = New System.Drawing.Point(338, 168)
        Me.CHK_Eis_Email_Prwtotypo.Name = "CHK_Eis_Email_Prwtotypo"
        Me.CHK_Eis_Email_Prwtotypo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Email_Prwtotypo.TabIndex = 12
        Me.CHK_Eis_Email_Prwtotypo.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Email_Prwtotypo
        '
        Me.CHK_Pwl_Email_Prwtotypo.AutoSize = True
        Me.CHK_Pwl_Email_Prwtotypo.Location = New System.Drawing.Point(338, 64)
        Me.CHK_Pwl_Email_Prwtotypo.Name = "CHK_Pwl_Email_Prwtotypo"
        Me.CHK_Pwl_Email_Prwtotypo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Email_Prwtotypo.TabIndex = 12
        Me.CHK_Pwl_Email_Prwtotypo.UseVisualStyleBackColor = True
        '
        'CHK_Oth_Method_Print
        '
        Me.CHK_Oth_Method_Print.AutoSize = True
        Me.CHK_Oth_Method_Print.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Oth_Method_Print.Location = New System.Drawing.Point(8, 249)
        Me.CHK_Oth_Method_Print.Name = "CHK_Oth_Method_Print"
        Me.CHK_Oth_Method_Print.Size = New System.Drawing.Size(75, 17)
        Me.CHK_Oth_Method_Print.TabIndex = 9
        Me.CHK_Oth_Method_Print.Text = "Εκτύπωση"
        Me.CHK_Oth_Method_Print.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Print_Antigrafo
        '
        Me.CHK_Eis_Print_Antigrafo.AutoSize = True
        Me.CHK_Eis_Print_Antigrafo.Location = New System.Drawing.Point(441, 147)
        Me.CHK_Eis_Print_Antigrafo.Name = "CHK_Eis_Print_Antigrafo"
        Me.CHK_Eis_Print_Antigrafo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Print_Antigrafo.TabIndex = 8
        Me.CHK_Eis_Print_Antigrafo.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Print_Antigrafo
        '
        Me.CHK_Pwl_Print_Antigrafo.AutoSize = True
        Me.CHK_Pwl_Print_Antigrafo.Location = New System.Drawing.Point(441, 43)
        Me.CHK_Pwl_Print_Antigrafo.Name = "CHK_Pwl_Print_Antigrafo"
        Me.CHK_Pwl_Print_Antigrafo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Print_Antigrafo.TabIndex = 8
        Me.CHK_Pwl_Print_Antigrafo.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Method_SMS_Auto_Exec
        '
        Me.CHK_Eis_Method_SMS_Auto_Exec.AutoSize = True
        Me.CHK_Eis_Method_SMS_Auto_Exec.Enabled = False
        Me.CHK_Eis_Method_SMS_Auto_Exec.Location = New System.Drawing.Point(235, 189)
        Me.CHK_Eis_Method_SMS_Auto_Exec.Name = "CHK_Eis_Method_SMS_Auto_Exec"
        Me.CHK_Eis_Method_SMS_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Method_SMS_Auto_Exec.TabIndex = 15
        Me.CHK_Eis_Method_SMS_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Method_SMS_Auto_Exec
        '
        Me.CHK_Pwl_Method_SMS_Auto_Exec.AutoSize = True
        Me.CHK_Pwl_Method_SMS_Auto_Exec.Enabled = False
        Me.CHK_Pwl_Method_SMS_Auto_Exec.Location = New System.Drawing.Point(235, 85)
        Me.CHK_Pwl_Method_SMS_Auto_Exec.Name = "CHK_Pwl_Method_SMS_Auto_Exec"
        Me.CHK_Pwl_Method_SMS_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Method_SMS_Auto_Exec.TabIndex = 15
        Me.CHK_Pwl_Method_SMS_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Method_Email_Auto_Exec
        '
        Me.CHK_Eis_Method_Email_Auto_Exec.AutoSize = True
        Me.CHK_Eis_Method_Email_Auto_Exec.Enabled = False
        Me.CHK_Eis_Method_Email_Auto_Exec.Location = New System.Drawing.Point(235, 168)
        Me.CHK_Eis_Method_Email_Auto_Exec.Name = "CHK_Eis_Method_Email_Auto_Exec"
        Me.CHK_Eis_Method_Email_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Method_Email_Auto_Exec.TabIndex = 11
        Me.CHK_Eis_Method_Email_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Method_Email_Auto_Exec
        '
        Me.CHK_Pwl_Method_Email_Auto_Exec.AutoSize = True
        Me.CHK_Pwl_Method_Email_Auto_Exec.Enabled = False
        Me.CHK_Pwl_Method_Email_Auto_Exec.Location = New System.Drawing.Point(235, 64)
        Me.CHK_Pwl_Method_Email_Auto_Exec.Name = "CHK_Pwl_Method_Email_Auto_Exec"
        Me.CHK_Pwl_Method_Email_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Method_Email_Auto_Exec.TabIndex = 11
        Me.CHK_Pwl_Method_Email_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Method_Print_Auto_Exec
        '
        Me.CHK_Eis_Method_Print_Auto_Exec.AutoSize = True
        Me.CHK_Eis_Method_Print_Auto_Exec.Enabled = False
        Me.CHK_Eis_Method_Print_Auto_Exec.Location = New System.Drawing.Point(235, 147)
        Me.CHK_Eis_Method_Print_Auto_Exec.Name = "CHK_Eis_Method_Print_Auto_Exec"
        Me.CHK_Eis_Method_Print_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Method_Print_Auto_Exec.TabIndex = 6
        Me.CHK_Eis_Method_Print_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Oth_Method_Print_Auto_Exec
        '
        Me.CHK_Oth_Method_Print_Auto_Exec.AutoSize = True
        Me.CHK_Oth_Method_Print_Auto_Exec.Enabled = False
        Me.CHK_Oth_Method_Print_Auto_Exec.Location = New System.Drawing.Point(235, 249)
        Me.CHK_Oth_Method_Print_Auto_Exec.Name = "CHK_Oth_Method_Print_Auto_Exec"
        Me.CHK_Oth_Method_Print_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Oth_Method_Print_Auto_Exec.TabIndex = 6
        Me.CHK_Oth_Method_Print_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Method_Print_Auto_Exec
        '
        Me.CHK_Pwl_Method_Print_Auto_Exec.AutoSize = True
        Me.CHK_Pwl_Method_Print_Auto_Exec.Enabled = False
        Me.CHK_Pwl_Method_Print_Auto_Exec.Location = New System.Drawing.Point(235, 43)
        Me.CHK_Pwl_Method_Print_Auto_Exec.Name = "CHK_Pwl_Method_Print_Auto_Exec"
        Me.CHK_Pwl_Method_Print_Auto_Exec.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Method_Print_Auto_Exec.TabIndex = 6
        Me.CHK_Pwl_Method_Print_Auto_Exec.UseVisualStyleBackColor = True
        '
        'CHK_Eis_Print_Prwtotypo
        '
        Me.CHK_Eis_Print_Prwtotypo.AutoSize = True
        Me.CHK_Eis_Print_Prwtotypo.Location = New System.Drawing.Point(338, 147)
        Me.CHK_Eis_Print_Prwtotypo.Name = "CHK_Eis_Print_Prwtotypo"
        Me.CHK_Eis_Print_Prwtotypo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Eis_Print_Prwtotypo.TabIndex = 7
        Me.CHK_Eis_Print_Prwtotypo.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Print_Prwtotypo
        '
        Me.CHK_Pwl_Print_Prwtotypo.AutoSize = True
        Me.CHK_Pwl_Print_Prwtotypo.Location = New System.Drawing.Point(338, 43)
        Me.CHK_Pwl_Print_Prwtotypo.Name = "CHK_Pwl_Print_Prwtotypo"
        Me.CHK_Pwl_Print_Prwtotypo.Size = New System.Drawing.Size(15, 14)
        Me.CHK_Pwl_Print_Prwtotypo.TabIndex = 7
        Me.CHK_Pwl_Print_Prwtotypo.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(417, 125)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(59, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Αντίγραφο"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(418, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Αντίγραφο"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(6, 229)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Λοιπά Έγγραφα"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(4, 125)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(190, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Παραστατικά Εισπράξεων / Πληρωμών"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(199, 229)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 13)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Χωρίς Ερώτηση"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(199, 125)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Χωρίς Ερώτηση"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(4, 21)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(172, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Παραστατικά Πωλήσεων / Αγορών"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(313, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Πρωτότυπο"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(199, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Χωρίς Ερώτηση"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(314, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Πρωτότυπο"
        '
        'CHK_Eis_Method_SMS
        '
        Me.CHK_Eis_Method_SMS.AutoSize = True
        Me.CHK_Eis_Method_SMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Eis_Method_SMS.Location = New System.Drawing.Point(8, 189)
        Me.CHK_Eis_Method_SMS.Name = "CHK_Eis_Method_SMS"
        Me.CHK_Eis_Method_SMS.Size = New System.Drawing.Size(118, 17)
        Me.CHK_Eis_Method_SMS.TabIndex = 14
        Me.CHK_Eis_Method_SMS.Text = "Ενημέρωση με SMS"
        Me.CHK_Eis_Method_SMS.UseVisualStyleBackColor = True
        '
        'CHK_Pwl_Method_SMS
        '
        Me.CHK_Pwl_Method_SMS.AutoSize = True
        Me.CHK_Pwl_Method_SMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Pwl_Method_SMS.Location = New System.Drawing.Point(8, 85)
        Me.CHK_Pwl_Method_SMS.Name = "CHK_Pwl_Method_SMS"
        Me.CHK_Pwl_Method_SMS.Size = New System.Drawing.Size(118, 17)
        Me.CHK_Pwl_Method_SMS.TabIndex = 14
        Me.CHK_Pwl_Method_SMS.Text = "Ενημέρωση με SMS"
        Me.CHK_Pwl_Method_SMS.UseVisualStyleBackColor = True
        '
        'GB_CountDown_Timer
        '
        Me.GB_CountDown_Timer.Controls.Add(Me.Label37)
        Me.GB_CountDown_Timer.Controls.Add(Me.CHK_Manual_Exec_Timer)
        Me.GB_CountDown_Timer.Controls.Add(Me.CB_Manual_Exec_Time)
        Me.GB_CountDown_Timer.Controls.Add(Me.GR_Timer_Defaults)
        Me.GB_CountDown_Timer.Controls.Add(Me.GroupBox3)
        Me.GB_CountDown_Timer.ForeColor = System.Drawing.Color.Blue
        Me.GB_CountDown_Timer.Location = New System.Drawing.Point(130, 594)
        Me.GB_CountDown_Timer.Name = "GB_CountDown_Timer"
        Me.GB_CountDown_Timer.Size = New System.Drawing.Size(500, 112)
        Me.GB_CountDown_Timer.TabIndex = 41
        Me.GB_CountDown_Timer.TabStop = False
        Me.GB_CountDown_Timer.Text = "Επιλογές Χειροκίνητης Εκτέλεσης"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(238, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(127, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Χρόνος Παραμονής (Sec)"
        '
        'CHK_Manual_Exec_Timer
        '
        Me.CHK_Manual_Exec_Timer.AutoSize = True
        Me.CHK_Manual_Exec_Timer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Manual_Exec_Timer.Location = New System.Drawing.Point(6, 19)
        Me.CHK_Manual_Exec_Timer.Name = "CHK_Manual_Exec_Timer"
        Me.CHK_Manual_Exec_Timer.Size = New System.Drawing.Size(122, 17)
        Me.CHK_Manual_Exec_Timer.TabIndex = 19
        Me.CHK_Manual_Exec_Timer.Text = "Ενεργοποίηση Timer"
        Me.CHK_Manual_Exec_Timer.UseVisualStyleBackColor = True
        '
        'CB_Manual_Exec_Time
        '
        Me.CB_Manual_Exec_Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Manual_Exec_Time.Enabled = False
        Me.CB_Manual_Exec_Time.FormattingEnabled = True
        Me.CB_Manual_Exec_Time.Items.AddRange(New Object() {"2", "4", "6", "8", "10", "15", "20", "30", "40", "60"})
        Me.CB_Manual_Exec_Time.Location = New System.Drawing.Point(394, 17)
        Me.CB_Manual_Exec_Time.Name = "CB_Manual_Exec_Time"
        Me.CB_Manual_Exec_Time.Size = New System.Drawing.Size(100, 21)
        Me.CB_Manual_Exec_Time.TabIndex = 4
        '
        'GR_Timer_Defaults
        '
        Me.GR_Timer_Defaults.Controls.Add(Me.RB_Manual_Exec_Default_Method_No)
        Me.GR_Timer_Defaults.Controls.Add(Me.RB_Manual_Exec_Default_Method_Yes)
        Me.GR_Timer_Defaults.Location = New System.Drawing.Point(6, 43)
        Me.GR_Timer_Defaults.Name = "GR_Timer_Defaults"
        Me.GR_Timer_Defaults.Size = New System.Drawing.Size(241, 63)
        Me.GR_Timer_Defaults.TabIndex = 2
        Me.GR_Timer_Defaults.TabStop = False
        Me.GR_Timer_Defaults.Text = "Προεπιλογή"
        '
        'RB_Manual_Exec_Default_Method_No
        '
        Me.RB_Manual_Exec_Default_Method_No.AutoSize = True
        Me.RB_Manual_Exec_Default_Method_No.Checked = True
        Me.RB_Manual_Exec_Default_Method_No.Enabled = False
        Me.RB_Manual_Exec_Default_Method_No.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.RB_Manual_Exec_Default_Method_No.Location = New System.Drawing.Point(6, 36)
        Me.RB_Manual_Exec_Default_Method_No.Name = "RB_Manual_Exec_Default_Method_No"
        Me.RB_Manual_Exec_Default_Method_No.Size = New System.Drawing.Size(171, 17)
        Me.RB_Manual_Exec_Default_Method_No.TabIndex = 22
        Me.RB_Manual_Exec_Default_Method_No.TabStop = True
        Me.RB_Manual_Exec_Default_Method_No.Text = "Ακύρωση Εκτέλεσης Μεθόδων"
        Me.RB_Manual_Exec_Default_Method_No.UseVisualStyleBackColor = True
        '
        'RB_Manual_Exec_Default_Method_Yes
        '
        Me.RB_Manual_Exec_Default_Method_Yes.AutoSize = True
        Me.RB_Manual_Exec_Default_Method_Yes.Enabled = False
        Me.RB_Manual_Exec_Default_Method_Yes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.RB_Manual_Exec_Default_Method_Yes.Location = New System.Drawing.Point(6, 17)
        Me.RB_Manual_Exec_Default_Method_Yes.Name = "RB_Manual_Exec_Default_Method_Yes"
        Me.RB_Manual_Exec_Default_Method_Yes.Size = New System.Drawing.Size(118, 17)
        Me.RB_Manual_Exec_Default_Method_Yes.TabIndex = 21
        Me.RB_Manual_Exec_Default_Method_Yes.Text = "Εκτέλεση Μεθόδων"
        Me.RB_Manual_Exec_Default_Method_Yes.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RB_Manual_Exec_PDF_Preview_No)
        Me.GroupBox3.Controls.Add(Me.RB_Manual_Exec_PDF_Preview_Yes)
        Me.GroupBox3.Location = New System.Drawing.Point(253, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(241, 63)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Προεπισκόπηση"
        '
        'RB_Manual_Exec_PDF_Preview_No
        '
        Me.RB_Manual_Exec_PDF_Preview_No.AutoSize = True
        Me.RB_Manual_Exec_PDF_Preview_No.Checked = True
        Me.RB_Manual_Exec_PDF_Preview_No.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.RB_Manual_Exec_PDF_Preview_No.Location = New System.Drawing.Point(6, 36)
        Me.RB_Manual_Exec_PDF_Preview_No.Name = "RB_Manual_Exec_PDF_Preview_No"
        Me.RB_Manual_Exec_PDF_Preview_No.Size = New System.Drawing.Size(42, 17)
        Me.RB_Manual_Exec_PDF_Preview_No.TabIndex = 24
        Me.RB_Manual_Exec_PDF_Preview_No.TabStop = True
        Me.RB_Manual_Exec_PDF_Preview_No.Text = "Όχι"
        Me.RB_Manual_Exec_PDF_Preview_No.UseVisualStyleBackColor = True
        '
        'RB_Manual_Exec_PDF_Preview_Yes
        '
        Me.RB_Manual_Exec_PDF_Preview_Yes.AutoSize = True
        Me.RB_Manual_Exec_PDF_Preview_Yes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.RB_Manual_Exec_PDF_Preview_Yes.Location = New System.Drawing.Point(6, 17)
        Me.RB_Manual_Exec_PDF_Preview_Yes.Name = "RB_Manual_Exec_PDF_Preview_Yes"
        Me.RB_Manual_Exec_PDF_Preview_Yes.Size = New System.Drawing.Size(40, 17)
        Me.RB_Manual_Exec_PDF_Preview_Yes.TabIndex = 23
        Me.RB_Manual_Exec_PDF_Preview_Yes.Text = "Ναι"
        Me.RB_Manual_Exec_PDF_Preview_Yes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTN_Select_Path_For_New_Files)
        Me.GroupBox1.Controls.Add(Me.BTN_Select_Path_For_Existed_Files)
        Me.GroupBox1.Controls.Add(Me.LabelControl10)
        Me.GroupBox1.Controls.Add(Me.LabelControl9)
        Me.GroupBox1.Controls.Add(Me.TXT_Path_PDF_New)
        Me.GroupBox1.Controls.Add(Me.TXT_Path_PDF_Existed)
        Me.GroupBox1.Controls.Add(Me.LabelControl1)
        Me.GroupBox1.Controls.Add(Me.CB_PDF_Scan_Interval)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 102)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ορισμός Φακέλων PDF Αρχείων"
        '
        'BTN_Select_Path_For_New_Files
        '
        Me.BTN_Select_Path_For_New_Files.ImageOptions.Image = CType(resources.GetObject("BTN_Select_Path_For_New_Files.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Select_Path_For_New_Files.Location = New System.Drawing.Point(471, 18)
        Me.BTN_Select_Path_For_New_Files.Name = "BTN_Select_Path_For_New_Files"
        Me.BTN_Select_Path_For_New_Files.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Select_Path_For_New_Files.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Select_Path_For_New_Files.TabIndex = 44
        Me.BTN_Select_Path_For_New_Files.ToolTip = "Επιλογή Φακέλου για έλεγχο νέων αρχείων PDF"
        '
        'BTN_Select_Path_For_Existed_Files
        '
        Me.BTN_Select_Path_For_Existed_Files.ImageOptions.Image = CType(resources.GetObject("BTN_Select_Path_For_Existed_Files.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Select_Path_For_Existed_Files.Location = New System.Drawing.Point(471, 44)
        Me.BTN_Select_Path_For_Existed_Files.Name = "BTN_Select_Path_For_Existed_Files"
        Me.BTN_Select_Path_For_Existed_Files.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Select_Path_For_Existed_Files.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Select_Path_For_Existed_Files.TabIndex = 44
        Me.BTN_Select_Path_For_Existed_Files.ToolTip = "Επιλογή Φακέλου αποθήκευσης επεξεργασμένων αρχείων PDF"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(6, 23)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(148, 13)
        Me.LabelControl10.TabIndex = 7
        Me.LabelControl10.Text = "Φάκελος Νέων (Από Pegasus):"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(6, 49)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl9.TabIndex = 7
        Me.LabelControl9.Text = "Φάκελος Επεξεργασμένων:"
        '
        'TXT_Path_PDF_New
        '
        Me.TXT_Path_PDF_New.Location = New System.Drawing.Point(160, 20)
        Me.TXT_Path_PDF_New.Name = "TXT_Path_PDF_New"
        Me.TXT_Path_PDF_New.Size = New System.Drawing.Size(305, 20)
        Me.TXT_Path_PDF_New.TabIndex = 6
        '
        'TXT_Path_PDF_Existed
        '
        Me.TXT_Path_PDF_Existed.Location = New System.Drawing.Point(160, 46)
        Me.TXT_Path_PDF_Existed.Name = "TXT_Path_PDF_Existed"
        Me.TXT_Path_PDF_Existed.Size = New System.Drawing.Size(305, 20)
        Me.TXT_Path_PDF_Existed.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(6, 75)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(144, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Περιοδικότητα Ελέγχου (Sec):"
        '
        'CB_PDF_Scan_Interval
        '
        Me.CB_PDF_Scan_Interval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_PDF_Scan_Interval.FormattingEnabled = True
        Me.CB_PDF_Scan_Interval.Items.AddRange(New Object() {"2", "3", "4", "6", "8", "10", "15", "20"})
        Me.CB_PDF_Scan_Interval.Location = New System.Drawing.Point(160, 72)
        Me.CB_PDF_Scan_Interval.Name = "CB_PDF_Scan_Interval"
        Me.CB_PDF_Scan_Interval.Size = New System.Drawing.Size(305, 21)
        Me.CB_PDF_Scan_Interval.TabIndex = 4
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupBox5)
        Me.XtraTabPage5.ImageOptions.Image = CType(resources.GetObject("XtraTabPage5.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.PageEnabled = False
        Me.XtraTabPage5.ScrollBarSmallChange = 1
        Me.XtraTabPage5.Size = New System.Drawing.Size(1018, 440)
        Me.XtraTabPage5.Text = "Ρυθμίσεις Εκτύπωσης"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LB_Printer_Name)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1006, 433)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Φυσικος Εκτυπωτής Προώθησης"
        '
        'LB_Printer_Name
        '
        Me.LB_Printer_Name.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_Printer_Name.FormattingEnabled = True
        Me.LB_Printer_Name.Location = New System.Drawing.Point(6, 18)
        Me.LB_Printer_Name.Name = "LB_Printer_Name"
        Me.LB_Printer_Name.Size = New System.Drawing.Size(994, 407)
        Me.LB_Printer_Name.TabIndex = 18
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupBox10)
        Me.XtraTabPage2.ImageOptions.Image = CType(resources.GetObject("XtraTabPage2.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.PageEnabled = False
        Me.XtraTabPage2.Size = New System.Drawing.Size(1018, 440)
        Me.XtraTabPage2.Text = "Ρυθμίσεις Αποστολής E-mail"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RDG_Eis)
        Me.GroupBox10.Controls.Add(Me.RDG_Pwl)
        Me.GroupBox10.Controls.Add(Me.BTN_Eis_Load_Report)
        Me.GroupBox10.Controls.Add(Me.BTN_Pwl_Load_Report)
        Me.GroupBox10.Controls.Add(Me.BTN_Eis_Check_Report)
        Me.GroupBox10.Controls.Add(Me.BTN_Pwl_Check_Report)
        Me.GroupBox10.Controls.Add(Me.BTN_Eis_Edit_Report)
        Me.GroupBox10.Controls.Add(Me.BTN_Pwl_Edit_Report)
        Me.GroupBox10.Controls.Add(Me.CB_Email_SendTo_Address)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.Label1)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.TXT_Email_Eis_Body_File)
        Me.GroupBox10.Controls.Add(Me.TXT_Email_Pwl_Body_File)
        Me.GroupBox10.Controls.Add(Me.TXT_Eis_Email_SendTo_Subject)
        Me.GroupBox10.Controls.Add(Me.TXT_Pwl_Email_SendTo_Subject)
        Me.GroupBox10.Controls.Add(Me.TXT_Email_SendTo_Address_CC)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox10.Location = New System.Drawing.Point(6, 240)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1005, 195)
        Me.GroupBox10.TabIndex = 39
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Ρυθμίσεις Αποστολής Email"
        '
        'RDG_Eis
        '
        Me.RDG_Eis.EditValue = True
        Me.RDG_Eis.Location = New System.Drawing.Point(267, 161)
        Me.RDG_Eis.Name = "RDG_Eis"
        Me.RDG_Eis.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Κείμενο", True, Nothing, "RD_Pwl_Keimeno"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Μακέτα", True, Nothing, "RD_Pwl_Maketa")})
        Me.RDG_Eis.Properties.Padding = New System.Windows.Forms.Padding(1)
        Me.RDG_Eis.Size = New System.Drawing.Size(125, 21)
        Me.RDG_Eis.TabIndex = 46
        '
        'RDG_Pwl
        '
        Me.RDG_Pwl.EditValue = True
        Me.RDG_Pwl.Location = New System.Drawing.Point(267, 134)
        Me.RDG_Pwl.Name = "RDG_Pwl"
        Me.RDG_Pwl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Κείμενο", True, Nothing, "RD_Pwl_Keimeno"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Μακέτα", True, Nothing, "RD_Pwl_Maketa")})
        Me.RDG_Pwl.Properties.Padding = New System.Windows.Forms.Padding(1)
        Me.RDG_Pwl.Size = New System.Drawing.Size(125, 21)
        Me.RDG_Pwl.TabIndex = 46
        '
        'BTN_Eis_Load_Report
        '
        Me.BTN_Eis_Load_Report.Enabled = False
        Me.BTN_Eis_Load_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Eis_Load_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Eis_Load_Report.Location = New System.Drawing.Point(929, 161)
        Me.BTN_Eis_Load_Report.Name = "BTN_Eis_Load_Report"
        Me.BTN_Eis_Load_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Eis_Load_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Eis_Load_Report.TabIndex = 43
        Me.BTN_Eis_Load_Report.ToolTip = "Επιλογή Μακέτας"
        '
        'BTN_Pwl_Load_Report
        '
        Me.BTN_Pwl_Load_Report.Enabled = False
        Me.BTN_Pwl_Load_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Pwl_Load_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pwl_Load_Report.Location = New System.Drawing.Point(929, 134)
        Me.BTN_Pwl_Load_Report.Name = "BTN_Pwl_Load_Report"
        Me.BTN_Pwl_Load_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pwl_Load_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Pwl_Load_Report.TabIndex = 43
        Me.BTN_Pwl_Load_Report.ToolTip = "Επιλογή Μακέτας"
        '
        'BTN_Eis_Check_Report
        '
        Me.BTN_Eis_Check_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Eis_Check_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Eis_Check_Report.Location = New System.Drawing.Point(975, 161)
        Me.BTN_Eis_Check_Report.Name = "BTN_Eis_Check_Report"
        Me.BTN_Eis_Check_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Eis_Check_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Eis_Check_Report.TabIndex = 45
        Me.BTN_Eis_Check_Report.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'BTN_Pwl_Check_Report
        '
        Me.BTN_Pwl_Check_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Pwl_Check_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pwl_Check_Report.Location = New System.Drawing.Point(975, 134)
        Me.BTN_Pwl_Check_Report.Name = "BTN_Pwl_Check_Report"
        Me.BTN_Pwl_Check_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pwl_Check_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Pwl_Check_Report.TabIndex = 45
        Me.BTN_Pwl_Check_Report.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'BTN_Eis_Edit_Report
        '
        Me.BTN_Eis_Edit_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Eis_Edit_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Eis_Edit_Report.Location = New System.Drawing.Point(951, 161)
        Me.BTN_Eis_Edit_Report.Name = "BTN_Eis_Edit_Report"
        Me.BTN_Eis_Edit_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Eis_Edit_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Eis_Edit_Report.TabIndex = 44
        Me.BTN_Eis_Edit_Report.ToolTip = "Επεξεργασία"
        '
        'BTN_Pwl_Edit_Report
        '
        Me.BTN_Pwl_Edit_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Pwl_Edit_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pwl_Edit_Report.Location = New System.Drawing.Point(951, 134)
        Me.BTN_Pwl_Edit_Report.Name = "BTN_Pwl_Edit_Report"
        Me.BTN_Pwl_Edit_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pwl_Edit_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Pwl_Edit_Report.TabIndex = 44
        Me.BTN_Pwl_Edit_Report.ToolTip = "Επεξεργασία"
        '
        'CB_Email_SendTo_Address
        '
        Me.CB_Email_SendTo_Address.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Email_SendTo_Address.FormattingEnabled = True
        Me.CB_Email_SendTo_Address.Location = New System.Drawing.Point(267, 27)
        Me.CB_Email_SendTo_Address.Name = "CB_Email_SendTo_Address"
        Me.CB_Email_SendTo_Address.Size = New System.Drawing.Size(732, 21)
        Me.CB_Email_SendTo_Address.TabIndex = 39
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(6, 164)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(259, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Μήνυμα Αλληλογραφίας (Παραστατικά Εισπράξεων):"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(6, 139)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(255, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Μήνυμα Αλληλογραφίας (Παραστατικά Πωλήσεων):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Θέμα Αλληλογραφίας (Παραστατικά Εισπράξεων):"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(6, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(242, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Θέμα Αλληλογραφίας (Παραστατικά Πωλήσεων):"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(6, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(127, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Διεύθυνση Κοινοποίησης:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(6, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(193, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Διεύθυνση Αποστολής (Pegasus Field):"
        '
        'TXT_Email_Eis_Body_File
        '
        Me.TXT_Email_Eis_Body_File.Enabled = False
        Me.TXT_Email_Eis_Body_File.Location = New System.Drawing.Point(398, 161)
        Me.TXT_Email_Eis_Body_File.Name = "TXT_Email_Eis_Body_File"
        Me.TXT_Email_Eis_Body_File.ReadOnly = True
        Me.TXT_Email_Eis_Body_File.Size = New System.Drawing.Size(525, 21)
        Me.TXT_Email_Eis_Body_File.TabIndex = 41
        '
        'TXT_Email_Pwl_Body_File
        '
        Me.TXT_Email_Pwl_Body_File.Enabled = False
        Me.TXT_Email_Pwl_Body_File.Location = New System.Drawing.Point(398, 134)
        Me.TXT_Email_Pwl_Body_File.Name = "TXT_Email_Pwl_Body_File"
        Me.TXT_Email_Pwl_Body_File.ReadOnly = True
        Me.TXT_Email_Pwl_Body_File.Size = New System.Drawing.Size(525, 21)
        Me.TXT_Email_Pwl_Body_File.TabIndex = 41
        '
        'TXT_Eis_Email_SendTo_Subject
        '
        Me.TXT_Eis_Email_SendTo_Subject.Location = New System.Drawing.Point(267, 107)
        Me.TXT_Eis_Email_SendTo_Subject.Name = "TXT_Eis_Email_SendTo_Subject"
        Me.TXT_Eis_Email_SendTo_Subject.Size = New System.Drawing.Size(732, 21)
        Me.TXT_Eis_Email_SendTo_Subject.TabIndex = 41
        '
        'TXT_Pwl_Email_SendTo_Subject
        '
        Me.TXT_Pwl_Email_SendTo_Subject.Location = New System.Drawing.Point(267, 80)
        Me.TXT_Pwl_Email_SendTo_Subject.Name = "TXT_Pwl_Email_SendTo_Subject"
        Me.TXT_Pwl_Email_SendTo_Subject.Size = New System.Drawing.Size(732, 21)
        Me.TXT_Pwl_Email_SendTo_Subject.TabIndex = 41
        '
        'TXT_Email_SendTo_Address_CC
        '
        Me.TXT_Email_SendTo_Address_CC.Location = New System.Drawing.Point(267, 54)
        Me.TXT_Email_SendTo_Address_CC.Name = "TXT_Email_SendTo_Address_CC"
        Me.TXT_Email_SendTo_Address_CC.Size = New System.Drawing.Size(732, 21)
        Me.TXT_Email_SendTo_Address_CC.TabIndex = 40
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupBox12)
        Me.XtraTabPage3.ImageOptions.Image = CType(resources.GetObject("XtraTabPage3.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.PageEnabled = False
        Me.XtraTabPage3.Size = New System.Drawing.Size(1018, 440)
        Me.XtraTabPage3.Text = "Ρυθμίσεις Αποστολής SMS"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CB_SMS_To_Number)
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.Label30)
        Me.GroupBox12.Controls.Add(Me.Label110)
        Me.GroupBox12.Controls.Add(Me.Label9)
        Me.GroupBox12.Controls.Add(Me.TXT_Eis_SMS_Message)
        Me.GroupBox12.Controls.Add(Me.TXT_Pwl_SMS_Message)
        Me.GroupBox12.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1008, 430)
        Me.GroupBox12.TabIndex = 37
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ρυθμίσεις Αποστολής SMS (Bulker Service)"
        '
        'CB_SMS_To_Number
        '
        Me.CB_SMS_To_Number.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SMS_To_Number.FormattingEnabled = True
        Me.CB_SMS_To_Number.Location = New System.Drawing.Point(207, 102)
        Me.CB_SMS_To_Number.Name = "CB_SMS_To_Number"
        Me.CB_SMS_To_Number.Size = New System.Drawing.Size(795, 21)
        Me.CB_SMS_To_Number.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(207, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(795, 34)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Μεταβλητές: Ημ. Έκδοσης = [%HM%] // Ώρα Έκδοσης = [%TIME%] // Αρ. Παραστατικού = " & _
    "[%PAR%] // Τρόπος Πληρωμής = [%PLH%] // Πληρωτέο Σύνολο = [%SYN%]  // Νέο Υπόλοιπο =" & _
    " [%YPOL%] // ΑΦΜ = [%AFM%]"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(6, 180)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(176, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Μήνυμα SMS - Απόδειξη Είσπραξης:"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label110.Location = New System.Drawing.Point(6, 132)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(127, 13)
        Me.Label110.TabIndex = 1
        Me.Label110.Text = "Μήνυμα SMS - Πωλήσεις:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Αριθμός Αποστολής (Pegasus Field):"
        '
        'TXT_Eis_SMS_Message
        '
        Me.TXT_Eis_SMS_Message.Location = New System.Drawing.Point(207, 177)
        Me.TXT_Eis_SMS_Message.MaxLength = 160
        Me.TXT_Eis_SMS_Message.Multiline = True
        Me.TXT_Eis_SMS_Message.Name = "TXT_Eis_SMS_Message"
        Me.TXT_Eis_SMS_Message.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_Eis_SMS_Message.Size = New System.Drawing.Size(795, 42)
        Me.TXT_Eis_SMS_Message.TabIndex = 47
        '
        'TXT_Pwl_SMS_Message
        '
        Me.TXT_Pwl_SMS_Message.Location = New System.Drawing.Point(207, 129)
        Me.TXT_Pwl_SMS_Message.MaxLength = 160
        Me.TXT_Pwl_SMS_Message.Multiline = True
        Me.TXT_Pwl_SMS_Message.Name = "TXT_Pwl_SMS_Message"
        Me.TXT_Pwl_SMS_Message.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_Pwl_SMS_Message.Size = New System.Drawing.Size(795, 42)
        Me.TXT_Pwl_SMS_Message.TabIndex = 47
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupBox14)
        Me.XtraTabPage4.Controls.Add(Me.GroupBox7)
        Me.XtraTabPage4.Controls.Add(Me.GroupBox2)
        Me.XtraTabPage4.ImageOptions.Image = CType(resources.GetObject("XtraTabPage4.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.PageEnabled = False
        Me.XtraTabPage4.Size = New System.Drawing.Size(1018, 440)
        Me.XtraTabPage4.Text = "Ρυθμίσεις Ανάλυσης Οικονομικών"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox4)
        Me.GroupBox14.Controls.Add(Me.TXT_Ypoloipa_SMS_Ypervash)
        Me.GroupBox14.Controls.Add(Me.LabelControl20)
        Me.GroupBox14.Controls.Add(Me.LabelControl15)
        Me.GroupBox14.Controls.Add(Me.RDG_Email_Body_File_Kartela_Ypervash)
        Me.GroupBox14.Controls.Add(Me.TXT_Body_File_Kartela_Ypervash)
        Me.GroupBox14.Controls.Add(Me.BTN_Edit_Report_Kartela_Ypervash)
        Me.GroupBox14.Controls.Add(Me.BTN_Check_Report_Kartela_Ypervash)
        Me.GroupBox14.Controls.Add(Me.BTN_Load_Report_Kartela_Ypervash)
        Me.GroupBox14.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox14.Location = New System.Drawing.Point(258, 261)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(757, 177)
        Me.GroupBox14.TabIndex = 57
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Εναλλακτικά Μηνύματα για Υπέρβαση Πίστωσης (Μόνο Αυτόματες Αποστολές)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(558, 47)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(193, 70)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Μεταβλητές SMS"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 49)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 13)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "ΑΦΜ = [%AFM%]"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(177, 13)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Οικονομικό Υπόλοιπο = [%YPOL%]"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(180, 13)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Ημ. Ελέγχου Υπολοίπου = [%HM%]"
        '
        'TXT_Ypoloipa_SMS_Ypervash
        '
        Me.TXT_Ypoloipa_SMS_Ypervash.Enabled = False
        Me.TXT_Ypoloipa_SMS_Ypervash.Location = New System.Drawing.Point(105, 54)
        Me.TXT_Ypoloipa_SMS_Ypervash.Multiline = True
        Me.TXT_Ypoloipa_SMS_Ypervash.Name = "TXT_Ypoloipa_SMS_Ypervash"
        Me.TXT_Ypoloipa_SMS_Ypervash.Size = New System.Drawing.Size(447, 63)
        Me.TXT_Ypoloipa_SMS_Ypervash.TabIndex = 3
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Location = New System.Drawing.Point(6, 24)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl20.TabIndex = 56
        Me.LabelControl20.Text = "Μήνυμα Email:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.Location = New System.Drawing.Point(6, 57)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Μήνυμα για SMS:"
        '
        'RDG_Email_Body_File_Kartela_Ypervash
        '
        Me.RDG_Email_Body_File_Kartela_Ypervash.EditValue = True
        Me.RDG_Email_Body_File_Kartela_Ypervash.Enabled = False
        Me.RDG_Email_Body_File_Kartela_Ypervash.Location = New System.Drawing.Point(104, 20)
        Me.RDG_Email_Body_File_Kartela_Ypervash.Name = "RDG_Email_Body_File_Kartela_Ypervash"
        Me.RDG_Email_Body_File_Kartela_Ypervash.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Κείμενο", True, Nothing, "RD_Pwl_Keimeno"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Μακέτα", True, Nothing, "RD_Pwl_Maketa")})
        Me.RDG_Email_Body_File_Kartela_Ypervash.Properties.Padding = New System.Windows.Forms.Padding(1)
        Me.RDG_Email_Body_File_Kartela_Ypervash.Size = New System.Drawing.Size(125, 21)
        Me.RDG_Email_Body_File_Kartela_Ypervash.TabIndex = 56
        '
        'TXT_Body_File_Kartela_Ypervash
        '
        Me.TXT_Body_File_Kartela_Ypervash.Enabled = False
        Me.TXT_Body_File_Kartela_Ypervash.Location = New System.Drawing.Point(235, 20)
        Me.TXT_Body_File_Kartela_Ypervash.Name = "TXT_Body_File_Kartela_Ypervash"
        Me.TXT_Body_File_Kartela_Ypervash.ReadOnly = True
        Me.TXT_Body_File_Kartela_Ypervash.Size = New System.Drawing.Size(439, 21)
        Me.TXT_Body_File_Kartela_Ypervash.TabIndex = 46
        '
        'BTN_Edit_Report_Kartela_Ypervash
        '
        Me.BTN_Edit_Report_Kartela_Ypervash.Enabled = False
        Me.BTN_Edit_Report_Kartela_Ypervash.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Report_Kartela_Ypervash.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Report_Kartela_Ypervash.Location = New System.Drawing.Point(704, 20)
        Me.BTN_Edit_Report_Kartela_Ypervash.Name = "BTN_Edit_Report_Kartela_Ypervash"
        Me.BTN_Edit_Report_Kartela_Ypervash.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Report_Kartela_Ypervash.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Edit_Report_Kartela_Ypervash.TabIndex = 48
        Me.BTN_Edit_Report_Kartela_Ypervash.ToolTip = "Επεξεργασία"
        '
        'BTN_Check_Report_Kartela_Ypervash
        '
        Me.BTN_Check_Report_Kartela_Ypervash.Enabled = False
        Me.BTN_Check_Report_Kartela_Ypervash.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Report_Kartela_Ypervash.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Report_Kartela_Ypervash.Location = New System.Drawing.Point(728, 20)
        Me.BTN_Check_Report_Kartela_Ypervash.Name = "BTN_Check_Report_Kartela_Ypervash"
        Me.BTN_Check_Report_Kartela_Ypervash.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Report_Kartela_Ypervash.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Check_Report_Kartela_Ypervash.TabIndex = 49
        Me.BTN_Check_Report_Kartela_Ypervash.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'BTN_Load_Report_Kartela_Ypervash
        '
        Me.BTN_Load_Report_Kartela_Ypervash.Enabled = False
        Me.BTN_Load_Report_Kartela_Ypervash.ImageOptions.Image = CType(resources.GetObject("BTN_Load_Report_Kartela_Ypervash.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Load_Report_Kartela_Ypervash.Location = New System.Drawing.Point(680, 20)
        Me.BTN_Load_Report_Kartela_Ypervash.Name = "BTN_Load_Report_Kartela_Ypervash"
        Me.BTN_Load_Report_Kartela_Ypervash.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Load_Report_Kartela_Ypervash.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Load_Report_Kartela_Ypervash.TabIndex = 47
        Me.BTN_Load_Report_Kartela_Ypervash.ToolTip = "Επιλογή Μακέτας"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox15)
        Me.GroupBox7.Controls.Add(Me.BTN_Check_Report_Attachment_Synoptiko)
        Me.GroupBox7.Controls.Add(Me.BTN_Load_Report_Attachment_Synoptiko)
        Me.GroupBox7.Controls.Add(Me.BTN_Check_Report_Attachment_Analytiko)
        Me.GroupBox7.Controls.Add(Me.TXT_Attachment_Synoptiko)
        Me.GroupBox7.Controls.Add(Me.BTN_Edit_Report_Attachment_Synoptiko)
        Me.GroupBox7.Controls.Add(Me.BTN_Load_Report_Attachment_Analytiko)
        Me.GroupBox7.Controls.Add(Me.BTN_Edit_Report_Attachment_Analytiko)
        Me.GroupBox7.Controls.Add(Me.Chk_Ypoloipa_SendSMS_Enabled)
        Me.GroupBox7.Controls.Add(Me.Chk_Ypoloipa_SendMail_Enabled)
        Me.GroupBox7.Controls.Add(Me.TXT_Attachment_Analytiko)
        Me.GroupBox7.Controls.Add(Me.TXT_Ypoloipa_Email_Subject)
        Me.GroupBox7.Controls.Add(Me.LabelControl19)
        Me.GroupBox7.Controls.Add(Me.LabelControl18)
        Me.GroupBox7.Controls.Add(Me.LabelControl8)
        Me.GroupBox7.Controls.Add(Me.LabelControl12)
        Me.GroupBox7.Controls.Add(Me.RDG_Email_Body_File)
        Me.GroupBox7.Controls.Add(Me.TXT_Ypoloipa_SMS)
        Me.GroupBox7.Controls.Add(Me.LabelControl7)
        Me.GroupBox7.Controls.Add(Me.BTN_Load_Report_Subject)
        Me.GroupBox7.Controls.Add(Me.BTN_Check_Report_Subject)
        Me.GroupBox7.Controls.Add(Me.LabelControl16)
        Me.GroupBox7.Controls.Add(Me.LabelControl11)
        Me.GroupBox7.Controls.Add(Me.BTN_Edit_Report_Subject)
        Me.GroupBox7.Controls.Add(Me.TXT_Body_File)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox7.Location = New System.Drawing.Point(258, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(757, 252)
        Me.GroupBox7.TabIndex = 56
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ρυθμίσεις Αποστολής (Οικονομική Καρτέλα Πελάτη)"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label40)
        Me.GroupBox15.Controls.Add(Me.Label39)
        Me.GroupBox15.Controls.Add(Me.Label38)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox15.Location = New System.Drawing.Point(558, 175)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(193, 70)
        Me.GroupBox15.TabIndex = 60
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Μεταβλητές SMS"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 49)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(95, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "ΑΦΜ = [%AFM%]"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(177, 13)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Οικονομικό Υπόλοιπο = [%YPOL%]"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 17)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(180, 13)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "Ημ. Ελέγχου Υπολοίπου = [%HM%]"
        '
        'BTN_Check_Report_Attachment_Synoptiko
        '
        Me.BTN_Check_Report_Attachment_Synoptiko.Enabled = False
        Me.BTN_Check_Report_Attachment_Synoptiko.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Report_Attachment_Synoptiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Report_Attachment_Synoptiko.Location = New System.Drawing.Point(728, 127)
        Me.BTN_Check_Report_Attachment_Synoptiko.Name = "BTN_Check_Report_Attachment_Synoptiko"
        Me.BTN_Check_Report_Attachment_Synoptiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Report_Attachment_Synoptiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Check_Report_Attachment_Synoptiko.TabIndex = 59
        Me.BTN_Check_Report_Attachment_Synoptiko.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'BTN_Load_Report_Attachment_Synoptiko
        '
        Me.BTN_Load_Report_Attachment_Synoptiko.Enabled = False
        Me.BTN_Load_Report_Attachment_Synoptiko.ImageOptions.Image = CType(resources.GetObject("BTN_Load_Report_Attachment_Synoptiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Load_Report_Attachment_Synoptiko.Location = New System.Drawing.Point(680, 127)
        Me.BTN_Load_Report_Attachment_Synoptiko.Name = "BTN_Load_Report_Attachment_Synoptiko"
        Me.BTN_Load_Report_Attachment_Synoptiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Load_Report_Attachment_Synoptiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Load_Report_Attachment_Synoptiko.TabIndex = 57
        Me.BTN_Load_Report_Attachment_Synoptiko.ToolTip = "Επιλογή Μακέτας"
        '
        'BTN_Check_Report_Attachment_Analytiko
        '
        Me.BTN_Check_Report_Attachment_Analytiko.Enabled = False
        Me.BTN_Check_Report_Attachment_Analytiko.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Report_Attachment_Analytiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Report_Attachment_Analytiko.Location = New System.Drawing.Point(728, 100)
        Me.BTN_Check_Report_Attachment_Analytiko.Name = "BTN_Check_Report_Attachment_Analytiko"
        Me.BTN_Check_Report_Attachment_Analytiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Report_Attachment_Analytiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Check_Report_Attachment_Analytiko.TabIndex = 59
        Me.BTN_Check_Report_Attachment_Analytiko.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'TXT_Attachment_Synoptiko
        '
        Me.TXT_Attachment_Synoptiko.Enabled = False
        Me.TXT_Attachment_Synoptiko.Location = New System.Drawing.Point(104, 128)
        Me.TXT_Attachment_Synoptiko.Name = "TXT_Attachment_Synoptiko"
        Me.TXT_Attachment_Synoptiko.ReadOnly = True
        Me.TXT_Attachment_Synoptiko.Size = New System.Drawing.Size(570, 21)
        Me.TXT_Attachment_Synoptiko.TabIndex = 51
        '
        'BTN_Edit_Report_Attachment_Synoptiko
        '
        Me.BTN_Edit_Report_Attachment_Synoptiko.Enabled = False
        Me.BTN_Edit_Report_Attachment_Synoptiko.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Report_Attachment_Synoptiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Report_Attachment_Synoptiko.Location = New System.Drawing.Point(704, 127)
        Me.BTN_Edit_Report_Attachment_Synoptiko.Name = "BTN_Edit_Report_Attachment_Synoptiko"
        Me.BTN_Edit_Report_Attachment_Synoptiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Report_Attachment_Synoptiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Edit_Report_Attachment_Synoptiko.TabIndex = 58
        Me.BTN_Edit_Report_Attachment_Synoptiko.ToolTip = "Επεξεργασία"
        '
        'BTN_Load_Report_Attachment_Analytiko
        '
        Me.BTN_Load_Report_Attachment_Analytiko.Enabled = False
        Me.BTN_Load_Report_Attachment_Analytiko.ImageOptions.Image = CType(resources.GetObject("BTN_Load_Report_Attachment_Analytiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Load_Report_Attachment_Analytiko.Location = New System.Drawing.Point(680, 100)
        Me.BTN_Load_Report_Attachment_Analytiko.Name = "BTN_Load_Report_Attachment_Analytiko"
        Me.BTN_Load_Report_Attachment_Analytiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Load_Report_Attachment_Analytiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Load_Report_Attachment_Analytiko.TabIndex = 57
        Me.BTN_Load_Report_Attachment_Analytiko.ToolTip = "Επιλογή Μακέτας"
        '
        'BTN_Edit_Report_Attachment_Analytiko
        '
        Me.BTN_Edit_Report_Attachment_Analytiko.Enabled = False
        Me.BTN_Edit_Report_Attachment_Analytiko.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Report_Attachment_Analytiko.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Report_Attachment_Analytiko.Location = New System.Drawing.Point(704, 100)
        Me.BTN_Edit_Report_Attachment_Analytiko.Name = "BTN_Edit_Report_Attachment_Analytiko"
        Me.BTN_Edit_Report_Attachment_Analytiko.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Report_Attachment_Analytiko.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Edit_Report_Attachment_Analytiko.TabIndex = 58
        Me.BTN_Edit_Report_Attachment_Analytiko.ToolTip = "Επεξεργασία"
        '
        'Chk_Ypoloipa_SendSMS_Enabled
        '
        Me.Chk_Ypoloipa_SendSMS_Enabled.Enabled = False
        Me.Chk_Ypoloipa_SendSMS_Enabled.Location = New System.Drawing.Point(104, 155)
        Me.Chk_Ypoloipa_SendSMS_Enabled.Name = "Chk_Ypoloipa_SendSMS_Enabled"
        Me.Chk_Ypoloipa_SendSMS_Enabled.Properties.Caption = ""
        Me.Chk_Ypoloipa_SendSMS_Enabled.Size = New System.Drawing.Size(24, 20)
        Me.Chk_Ypoloipa_SendSMS_Enabled.TabIndex = 57
        '
        'Chk_Ypoloipa_SendMail_Enabled
        '
        Me.Chk_Ypoloipa_SendMail_Enabled.Enabled = False
        Me.Chk_Ypoloipa_SendMail_Enabled.Location = New System.Drawing.Point(103, 20)
        Me.Chk_Ypoloipa_SendMail_Enabled.Name = "Chk_Ypoloipa_SendMail_Enabled"
        Me.Chk_Ypoloipa_SendMail_Enabled.Properties.Caption = ""
        Me.Chk_Ypoloipa_SendMail_Enabled.Size = New System.Drawing.Size(24, 20)
        Me.Chk_Ypoloipa_SendMail_Enabled.TabIndex = 57
        '
        'TXT_Attachment_Analytiko
        '
        Me.TXT_Attachment_Analytiko.Enabled = False
        Me.TXT_Attachment_Analytiko.Location = New System.Drawing.Point(104, 101)
        Me.TXT_Attachment_Analytiko.Name = "TXT_Attachment_Analytiko"
        Me.TXT_Attachment_Analytiko.ReadOnly = True
        Me.TXT_Attachment_Analytiko.Size = New System.Drawing.Size(570, 21)
        Me.TXT_Attachment_Analytiko.TabIndex = 51
        '
        'TXT_Ypoloipa_Email_Subject
        '
        Me.TXT_Ypoloipa_Email_Subject.Enabled = False
        Me.TXT_Ypoloipa_Email_Subject.Location = New System.Drawing.Point(104, 47)
        Me.TXT_Ypoloipa_Email_Subject.Name = "TXT_Ypoloipa_Email_Subject"
        Me.TXT_Ypoloipa_Email_Subject.Size = New System.Drawing.Size(647, 21)
        Me.TXT_Ypoloipa_Email_Subject.TabIndex = 51
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.Location = New System.Drawing.Point(6, 132)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl19.TabIndex = 50
        Me.LabelControl19.Text = "Συνοπτική Μακέτα:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.Location = New System.Drawing.Point(6, 105)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl18.TabIndex = 50
        Me.LabelControl18.Text = "Αναλυτική Μακέτα:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(6, 185)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl8.TabIndex = 50
        Me.LabelControl8.Text = "Μήνυμα SMS:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(6, 78)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl12.TabIndex = 50
        Me.LabelControl12.Text = "Μήνυμα Email:"
        '
        'RDG_Email_Body_File
        '
        Me.RDG_Email_Body_File.EditValue = True
        Me.RDG_Email_Body_File.Enabled = False
        Me.RDG_Email_Body_File.Location = New System.Drawing.Point(104, 74)
        Me.RDG_Email_Body_File.Name = "RDG_Email_Body_File"
        Me.RDG_Email_Body_File.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Κείμενο", True, Nothing, "RD_Pwl_Keimeno"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Μακέτα", True, Nothing, "RD_Pwl_Maketa")})
        Me.RDG_Email_Body_File.Properties.Padding = New System.Windows.Forms.Padding(1)
        Me.RDG_Email_Body_File.Size = New System.Drawing.Size(125, 21)
        Me.RDG_Email_Body_File.TabIndex = 55
        '
        'TXT_Ypoloipa_SMS
        '
        Me.TXT_Ypoloipa_SMS.Enabled = False
        Me.TXT_Ypoloipa_SMS.Location = New System.Drawing.Point(105, 182)
        Me.TXT_Ypoloipa_SMS.Multiline = True
        Me.TXT_Ypoloipa_SMS.Name = "TXT_Ypoloipa_SMS"
        Me.TXT_Ypoloipa_SMS.Size = New System.Drawing.Size(447, 63)
        Me.TXT_Ypoloipa_SMS.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(6, 158)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "SMS:"
        '
        'BTN_Load_Report_Subject
        '
        Me.BTN_Load_Report_Subject.Enabled = False
        Me.BTN_Load_Report_Subject.ImageOptions.Image = CType(resources.GetObject("BTN_Load_Report_Subject.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Load_Report_Subject.Location = New System.Drawing.Point(680, 73)
        Me.BTN_Load_Report_Subject.Name = "BTN_Load_Report_Subject"
        Me.BTN_Load_Report_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Load_Report_Subject.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Load_Report_Subject.TabIndex = 52
        Me.BTN_Load_Report_Subject.ToolTip = "Επιλογή Μακέτας"
        '
        'BTN_Check_Report_Subject
        '
        Me.BTN_Check_Report_Subject.Enabled = False
        Me.BTN_Check_Report_Subject.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Report_Subject.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Report_Subject.Location = New System.Drawing.Point(728, 73)
        Me.BTN_Check_Report_Subject.Name = "BTN_Check_Report_Subject"
        Me.BTN_Check_Report_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Report_Subject.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Check_Report_Subject.TabIndex = 54
        Me.BTN_Check_Report_Subject.ToolTip = "Προεπισκόπηση Μακέτας"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl16.TabIndex = 50
        Me.LabelControl16.Text = "Email:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl11.TabIndex = 50
        Me.LabelControl11.Text = "Θέμα Email:"
        '
        'BTN_Edit_Report_Subject
        '
        Me.BTN_Edit_Report_Subject.Enabled = False
        Me.BTN_Edit_Report_Subject.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Report_Subject.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Report_Subject.Location = New System.Drawing.Point(704, 73)
        Me.BTN_Edit_Report_Subject.Name = "BTN_Edit_Report_Subject"
        Me.BTN_Edit_Report_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Report_Subject.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Edit_Report_Subject.TabIndex = 53
        Me.BTN_Edit_Report_Subject.ToolTip = "Επεξεργασία"
        '
        'TXT_Body_File
        '
        Me.TXT_Body_File.Enabled = False
        Me.TXT_Body_File.Location = New System.Drawing.Point(235, 74)
        Me.TXT_Body_File.Name = "TXT_Body_File"
        Me.TXT_Body_File.ReadOnly = True
        Me.TXT_Body_File.Size = New System.Drawing.Size(439, 21)
        Me.TXT_Body_File.TabIndex = 51
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CHK_Ypol_Mh_Energoi)
        Me.GroupBox2.Controls.Add(Me.CHK_Ypol_mhdeniko)
        Me.GroupBox2.Controls.Add(Me.Num_Ypol_Ews)
        Me.GroupBox2.Controls.Add(Me.Num_Ypol_Apo)
        Me.GroupBox2.Controls.Add(Me.Num_Per3)
        Me.GroupBox2.Controls.Add(Me.Num_Per2)
        Me.GroupBox2.Controls.Add(Me.Num_Per1)
        Me.GroupBox2.Controls.Add(Me.LabelControl6)
        Me.GroupBox2.Controls.Add(Me.LabelControl5)
        Me.GroupBox2.Controls.Add(Me.LabelControl4)
        Me.GroupBox2.Controls.Add(Me.LabelControl3)
        Me.GroupBox2.Controls.Add(Me.LabelControl2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(249, 435)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Υπόλοιπα Λογαριασμών (Προεπιλεγμένες Τιμές)"
        '
        'CHK_Ypol_Mh_Energoi
        '
        Me.CHK_Ypol_Mh_Energoi.Location = New System.Drawing.Point(6, 181)
        Me.CHK_Ypol_Mh_Energoi.Name = "CHK_Ypol_Mh_Energoi"
        Me.CHK_Ypol_Mh_Energoi.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Ypol_Mh_Energoi.Properties.Appearance.Options.UseForeColor = True
        Me.CHK_Ypol_Mh_Energoi.Properties.Caption = "Πελάτες ΜΗ ενεργοί"
        Me.CHK_Ypol_Mh_Energoi.Size = New System.Drawing.Size(205, 20)
        Me.CHK_Ypol_Mh_Energoi.TabIndex = 3
        '
        'CHK_Ypol_mhdeniko
        '
        Me.CHK_Ypol_mhdeniko.Location = New System.Drawing.Point(6, 155)
        Me.CHK_Ypol_mhdeniko.Name = "CHK_Ypol_mhdeniko"
        Me.CHK_Ypol_mhdeniko.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.CHK_Ypol_mhdeniko.Properties.Appearance.Options.UseForeColor = True
        Me.CHK_Ypol_mhdeniko.Properties.Caption = "Πελάτες με μηδενικά υπόλοιπα"
        Me.CHK_Ypol_mhdeniko.Size = New System.Drawing.Size(205, 20)
        Me.CHK_Ypol_mhdeniko.TabIndex = 3
        '
        'Num_Ypol_Ews
        '
        Me.Num_Ypol_Ews.DecimalPlaces = 2
        Me.Num_Ypol_Ews.Location = New System.Drawing.Point(131, 128)
        Me.Num_Ypol_Ews.Maximum = New Decimal(New Integer() {9999099, 0, 0, 0})
        Me.Num_Ypol_Ews.Minimum = New Decimal(New Integer() {9999990, 0, 0, -2147483648})
        Me.Num_Ypol_Ews.Name = "Num_Ypol_Ews"
        Me.Num_Ypol_Ews.Size = New System.Drawing.Size(112, 21)
        Me.Num_Ypol_Ews.TabIndex = 2
        Me.Num_Ypol_Ews.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Num_Ypol_Ews.ThousandsSeparator = True
        '
        'Num_Ypol_Apo
        '
        Me.Num_Ypol_Apo.DecimalPlaces = 2
        Me.Num_Ypol_Apo.Location = New System.Drawing.Point(131, 101)
        Me.Num_Ypol_Apo.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.Num_Ypol_Apo.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.Num_Ypol_Apo.Name = "Num_Ypol_Apo"
        Me.Num_Ypol_Apo.Size = New System.Drawing.Size(112, 21)
        Me.Num_Ypol_Apo.TabIndex = 2
        Me.Num_Ypol_Apo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Num_Ypol_Apo.ThousandsSeparator = True
        '
        'Num_Per3
        '
        Me.Num_Per3.Location = New System.Drawing.Point(131, 74)
        Me.Num_Per3.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_Per3.Name = "Num_Per3"
        Me.Num_Per3.Size = New System.Drawing.Size(112, 21)
        Me.Num_Per3.TabIndex = 2
        Me.Num_Per3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Num_Per2
        '
        Me.Num_Per2.Location = New System.Drawing.Point(131, 47)
        Me.Num_Per2.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_Per2.Name = "Num_Per2"
        Me.Num_Per2.Size = New System.Drawing.Size(112, 21)
        Me.Num_Per2.TabIndex = 2
        Me.Num_Per2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Num_Per1
        '
        Me.Num_Per1.Location = New System.Drawing.Point(131, 20)
        Me.Num_Per1.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_Per1.Name = "Num_Per1"
        Me.Num_Per1.Size = New System.Drawing.Size(112, 21)
        Me.Num_Per1.TabIndex = 1
        Me.Num_Per1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 130)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Έως (Υπόλοιπο):"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(6, 103)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Από (Υπόλοιπο):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(6, 76)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Περίοδος 3 (Ημέρες):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(6, 49)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Περίοδος 2 (Ημέρες):"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Περίοδος 1 (Ημέρες):"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.LB_PEG)
        Me.GroupBox9.Controls.Add(Me.TXT_DB_Pass)
        Me.GroupBox9.Controls.Add(Me.BTN_Check_Connection)
        Me.GroupBox9.Controls.Add(Me.TXT_DB_User)
        Me.GroupBox9.Controls.Add(Me.TXT_DB_Port)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.TXT_DB_Address)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox9.Location = New System.Drawing.Point(706, 583)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(500, 160)
        Me.GroupBox9.TabIndex = 42
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Στοιχεία Σύνδεσης MySQL Server"
        '
        'LB_PEG
        '
        Me.LB_PEG.FormattingEnabled = True
        Me.LB_PEG.Location = New System.Drawing.Point(261, 17)
        Me.LB_PEG.Name = "LB_PEG"
        Me.LB_PEG.Size = New System.Drawing.Size(233, 134)
        Me.LB_PEG.TabIndex = 30
        '
        'TXT_DB_Pass
        '
        Me.TXT_DB_Pass.Location = New System.Drawing.Point(122, 97)
        Me.TXT_DB_Pass.Name = "TXT_DB_Pass"
        Me.TXT_DB_Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_DB_Pass.Size = New System.Drawing.Size(133, 21)
        Me.TXT_DB_Pass.TabIndex = 28
        '
        'BTN_Check_Connection
        '
        Me.BTN_Check_Connection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.BTN_Check_Connection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTN_Check_Connection.Location = New System.Drawing.Point(7, 129)
        Me.BTN_Check_Connection.Name = "BTN_Check_Connection"
        Me.BTN_Check_Connection.Size = New System.Drawing.Size(248, 23)
        Me.BTN_Check_Connection.TabIndex = 29
        Me.BTN_Check_Connection.Text = "     Έλεγχος Σύνδεσης με MySQL Server"
        Me.BTN_Check_Connection.UseVisualStyleBackColor = True
        '
        'TXT_DB_User
        '
        Me.TXT_DB_User.Location = New System.Drawing.Point(122, 71)
        Me.TXT_DB_User.Name = "TXT_DB_User"
        Me.TXT_DB_User.Size = New System.Drawing.Size(133, 21)
        Me.TXT_DB_User.TabIndex = 27
        '
        'TXT_DB_Port
        '
        Me.TXT_DB_Port.Location = New System.Drawing.Point(122, 45)
        Me.TXT_DB_Port.Name = "TXT_DB_Port"
        Me.TXT_DB_Port.Size = New System.Drawing.Size(133, 21)
        Me.TXT_DB_Port.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Κωδικός:"
        '
        'TXT_DB_Address
        '
        Me.TXT_DB_Address.Location = New System.Drawing.Point(122, 20)
        Me.TXT_DB_Address.Name = "TXT_DB_Address"
        Me.TXT_DB_Address.Size = New System.Drawing.Size(133, 21)
        Me.TXT_DB_Address.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Όνομα Χρήστη:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Πόρτα Σύνδεσης:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Διεύθυνση Σύνδεσης:"
        '
        'XtraFolderBrowserDialog1
        '
        Me.XtraFolderBrowserDialog1.SelectedPath = "XtraFolderBrowserDialog1"
        '
        'Settings_PDF_Print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1273, 777)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GB_CountDown_Timer)
        Me.Controls.Add(Me.GroupBox9)
        Me.Name = "Settings_PDF_Print"
        Me.Text = "Settings_PDF_Print"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GB_CountDown_Timer.ResumeLayout(False)
        Me.GB_CountDown_Timer.PerformLayout()
        Me.GR_Timer_Defaults.ResumeLayout(False)
        Me.GR_Timer_Defaults.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TXT_Path_PDF_New.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Path_PDF_Existed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.RDG_Eis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDG_Pwl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.XtraTabPage4.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.RDG_Email_Body_File_Kartela_Ypervash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.Chk_Ypoloipa_SendSMS_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Ypoloipa_SendMail_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDG_Email_Body_File.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.CHK_Ypol_Mh_Energoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Ypol_mhdeniko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Ypol_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Ypol_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Per3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Per2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Per1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
