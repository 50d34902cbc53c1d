<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Mail_Server
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Mail_Server))
        Me.TXT_SMTP_Report = New System.Windows.Forms.TextBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CB_Email_SMTP_Type = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.TXT_Email_SMTP_Port = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_SMTP_Address = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Username = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Name = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Address = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CB_Email_SMTP_Type.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_SMTP_Port.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_SMTP_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Username.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_SMTP_Report
        '
        Me.TXT_SMTP_Report.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TXT_SMTP_Report.Location = New System.Drawing.Point(427, 26)
        Me.TXT_SMTP_Report.Multiline = True
        Me.TXT_SMTP_Report.Name = "TXT_SMTP_Report"
        Me.TXT_SMTP_Report.ReadOnly = True
        Me.TXT_SMTP_Report.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_SMTP_Report.Size = New System.Drawing.Size(677, 200)
        Me.TXT_SMTP_Report.TabIndex = 12
        Me.TXT_SMTP_Report.TabStop = False
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.CB_Email_SMTP_Type)
        Me.GroupControl1.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_SMTP_Port)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_SMTP_Address)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_Sender_Password)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_Sender_Username)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_Sender_Name)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_Sender_Address)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_SMTP_Report)
        Me.GroupControl1.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1107, 231)
        Me.GroupControl1.TabIndex = 40
        Me.GroupControl1.Text = "Στοιχεία Σύνδεσης με Mail Server"
        '
        'CB_Email_SMTP_Type
        '
        Me.CB_Email_SMTP_Type.Location = New System.Drawing.Point(171, 182)
        Me.CB_Email_SMTP_Type.Margin = New System.Windows.Forms.Padding(2)
        Me.CB_Email_SMTP_Type.Name = "CB_Email_SMTP_Type"
        Me.CB_Email_SMTP_Type.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CB_Email_SMTP_Type.Properties.Items.AddRange(New Object() {"Κανένα", "SSL/TLS", "START TLS"})
        Me.CB_Email_SMTP_Type.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CB_Email_SMTP_Type.Size = New System.Drawing.Size(251, 20)
        Me.CB_Email_SMTP_Type.TabIndex = 7
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.Enabled = False
        Me.CHK_Enabled.Location = New System.Drawing.Point(171, 206)
        Me.CHK_Enabled.Margin = New System.Windows.Forms.Padding(2)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CHK_Enabled.Size = New System.Drawing.Size(19, 20)
        Me.CHK_Enabled.TabIndex = 16
        '
        'TXT_Email_SMTP_Port
        '
        Me.TXT_Email_SMTP_Port.Location = New System.Drawing.Point(171, 157)
        Me.TXT_Email_SMTP_Port.Name = "TXT_Email_SMTP_Port"
        Me.TXT_Email_SMTP_Port.Properties.MaxLength = 100
        Me.TXT_Email_SMTP_Port.Size = New System.Drawing.Size(251, 20)
        Me.TXT_Email_SMTP_Port.TabIndex = 6
        '
        'TXT_Email_SMTP_Address
        '
        Me.TXT_Email_SMTP_Address.Location = New System.Drawing.Point(171, 131)
        Me.TXT_Email_SMTP_Address.Name = "TXT_Email_SMTP_Address"
        Me.TXT_Email_SMTP_Address.Properties.MaxLength = 100
        Me.TXT_Email_SMTP_Address.Size = New System.Drawing.Size(251, 20)
        Me.TXT_Email_SMTP_Address.TabIndex = 5
        '
        'TXT_Email_Sender_Password
        '
        Me.TXT_Email_Sender_Password.Location = New System.Drawing.Point(171, 105)
        Me.TXT_Email_Sender_Password.Name = "TXT_Email_Sender_Password"
        Me.TXT_Email_Sender_Password.Properties.MaxLength = 100
        Me.TXT_Email_Sender_Password.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_Email_Sender_Password.Size = New System.Drawing.Size(223, 20)
        Me.TXT_Email_Sender_Password.TabIndex = 4
        '
        'TXT_Email_Sender_Username
        '
        Me.TXT_Email_Sender_Username.Location = New System.Drawing.Point(171, 79)
        Me.TXT_Email_Sender_Username.Name = "TXT_Email_Sender_Username"
        Me.TXT_Email_Sender_Username.Properties.MaxLength = 100
        Me.TXT_Email_Sender_Username.Size = New System.Drawing.Size(251, 20)
        Me.TXT_Email_Sender_Username.TabIndex = 3
        '
        'TXT_Email_Sender_Name
        '
        Me.TXT_Email_Sender_Name.Location = New System.Drawing.Point(171, 53)
        Me.TXT_Email_Sender_Name.Name = "TXT_Email_Sender_Name"
        Me.TXT_Email_Sender_Name.Properties.MaxLength = 100
        Me.TXT_Email_Sender_Name.Size = New System.Drawing.Size(251, 20)
        Me.TXT_Email_Sender_Name.TabIndex = 2
        '
        'TXT_Email_Sender_Address
        '
        Me.TXT_Email_Sender_Address.Location = New System.Drawing.Point(171, 27)
        Me.TXT_Email_Sender_Address.Name = "TXT_Email_Sender_Address"
        Me.TXT_Email_Sender_Address.Properties.MaxLength = 100
        Me.TXT_Email_Sender_Address.Size = New System.Drawing.Size(251, 20)
        Me.TXT_Email_Sender_Address.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(160, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Διεύθυνση Αλληλογαρίας (Email):"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 56)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Στοιχεία Αποστολέα (Name):"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 82)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl5.TabIndex = 13
        Me.LabelControl5.Text = "Όνομα Χρήστη (Username):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 108)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(138, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Κωδικός Χρήστη (Password):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(146, 13)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "Διεύθυνση Διακομιστή (SMTP):"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 160)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl2.TabIndex = 13
        Me.LabelControl2.Text = "Πόρτα Διακομιστή (TCP Port):"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 209)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "Σύνδεση Ενεργή:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(120, 13)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "Τύπος Κρυπτογράφησης:"
        '
        'BTN_Show_Pass
        '
        Me.BTN_Show_Pass.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Show_Pass.Appearance.Options.UseBackColor = True
        Me.BTN_Show_Pass.ImageOptions.Image = CType(resources.GetObject("BTN_Show_Pass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Show_Pass.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Show_Pass.Location = New System.Drawing.Point(399, 104)
        Me.BTN_Show_Pass.Name = "BTN_Show_Pass"
        Me.BTN_Show_Pass.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Show_Pass.Size = New System.Drawing.Size(22, 21)
        Me.BTN_Show_Pass.TabIndex = 11
        Me.BTN_Show_Pass.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 243)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1107, 34)
        Me.Group_OK_Cancel.TabIndex = 42
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(921, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(181, 24)
        Me.BTN_Cancel.TabIndex = 9
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(181, 24)
        Me.BTN_OK.TabIndex = 8
        Me.BTN_OK.Text = "Έλεγχος / Καταχώρηση"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Settings_Mail_Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1118, 283)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_Mail_Server.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Mail_Server"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Σύνδεσης με Mail Server"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CB_Email_SMTP_Type.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_SMTP_Port.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_SMTP_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Username.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_SMTP_Report As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Email_SMTP_Port As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_SMTP_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Username As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Name As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CB_Email_SMTP_Type As DevExpress.XtraEditors.ComboBoxEdit
End Class
