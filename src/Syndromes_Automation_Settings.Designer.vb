<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Syndromes_Automation_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Syndromes_Automation_Settings))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SPIN_Hmeres4 = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.SPIN_Hmeres3 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Hmeres1 = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.SPIN_Hmeres2 = New DevExpress.XtraEditors.SpinEdit()
        Me.Time_Ekteleshs = New DevExpress.XtraEditors.TimeEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Task_State = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Password = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Username = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Task_Add = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Task_Remove = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Check_Mail_Settings = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_Email_SMTP_Type = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TXT_Email_SMTP_Port = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_SMTP_Address = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Username = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Name = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email_Sender_Address = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_SMTP_Report = New System.Windows.Forms.TextBox()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(CType(Me, System.Windows.Forms.Form), GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.SPIN_Hmeres4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Hmeres3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Hmeres1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Hmeres2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Time_Ekteleshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Task_State.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Username.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CB_Email_SMTP_Type.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_SMTP_Port.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_SMTP_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Username.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email_Sender_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.SPIN_Hmeres4)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.SPIN_Hmeres3)
        Me.GroupControl1.Controls.Add(Me.SPIN_Hmeres1)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.SPIN_Hmeres2)
        Me.GroupControl1.Controls.Add(Me.Time_Ekteleshs)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.TXT_Task_State)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.TXT_Password)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.TXT_Username)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.BTN_Task_Add)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.BTN_Task_Remove)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Location = New System.Drawing.Point(1068, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(457, 237)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Ρύθμιση Windows Task Scheduler"
        '
        'SPIN_Hmeres4
        '
        Me.SPIN_Hmeres4.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Hmeres4.Location = New System.Drawing.Point(387, 26)
        Me.SPIN_Hmeres4.Name = "SPIN_Hmeres4"
        Me.SPIN_Hmeres4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Hmeres4.Properties.MaskSettings.Set("mask", "d")
        Me.SPIN_Hmeres4.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Hmeres4.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Hmeres4.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Hmeres4.Properties.MaxValue = New Decimal(New Integer() {180, 0, 0, 0})
        Me.SPIN_Hmeres4.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Hmeres4.Size = New System.Drawing.Size(40, 20)
        Me.SPIN_Hmeres4.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject("LabelControl6.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl6.Location = New System.Drawing.Point(433, 132)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Ρύθμιση Windows Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορισμός" & _
    " κωδικού χρήστη για να μπορεί το Task να τρέχει χωρίς ο χρήστης να χρειάζεται να " & _
    "έχει κάνει Logon.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LabelControl6.SuperTip = SuperToolTip1
        Me.LabelControl6.TabIndex = 1000
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(238, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Προσθήκη προς Αποστολή (Ημέρες πριν τη λήξη):"
        '
        'LabelControl11
        '
        Me.LabelControl11.ImageOptions.Image = CType(resources.GetObject("LabelControl11.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl11.Location = New System.Drawing.Point(433, 28)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.LabelControl11.SuperTip = SuperToolTip2
        Me.LabelControl11.TabIndex = 1000
        '
        'SPIN_Hmeres3
        '
        Me.SPIN_Hmeres3.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Hmeres3.Location = New System.Drawing.Point(341, 26)
        Me.SPIN_Hmeres3.Name = "SPIN_Hmeres3"
        Me.SPIN_Hmeres3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Hmeres3.Properties.MaskSettings.Set("mask", "d")
        Me.SPIN_Hmeres3.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Hmeres3.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Hmeres3.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Hmeres3.Properties.MaxValue = New Decimal(New Integer() {180, 0, 0, 0})
        Me.SPIN_Hmeres3.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Hmeres3.Size = New System.Drawing.Size(40, 20)
        Me.SPIN_Hmeres3.TabIndex = 1
        '
        'SPIN_Hmeres1
        '
        Me.SPIN_Hmeres1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Hmeres1.Location = New System.Drawing.Point(249, 26)
        Me.SPIN_Hmeres1.Name = "SPIN_Hmeres1"
        Me.SPIN_Hmeres1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Hmeres1.Properties.MaskSettings.Set("mask", "d")
        Me.SPIN_Hmeres1.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Hmeres1.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Hmeres1.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Hmeres1.Properties.MaxValue = New Decimal(New Integer() {180, 0, 0, 0})
        Me.SPIN_Hmeres1.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Hmeres1.Size = New System.Drawing.Size(40, 20)
        Me.SPIN_Hmeres1.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.ImageOptions.Image = CType(resources.GetObject("LabelControl9.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl9.Location = New System.Drawing.Point(433, 80)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Ρύθμιση Windows Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ρύθ" & _
    "μιση περιοδικότητας (πχ [Κάθε Μέρα] ανά [24 Ώρες].<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.LabelControl9.SuperTip = SuperToolTip3
        Me.LabelControl9.TabIndex = 1000
        '
        'SPIN_Hmeres2
        '
        Me.SPIN_Hmeres2.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Hmeres2.Location = New System.Drawing.Point(295, 26)
        Me.SPIN_Hmeres2.Name = "SPIN_Hmeres2"
        Me.SPIN_Hmeres2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Hmeres2.Properties.MaskSettings.Set("mask", "d")
        Me.SPIN_Hmeres2.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Hmeres2.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Hmeres2.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Hmeres2.Properties.MaxValue = New Decimal(New Integer() {180, 0, 0, 0})
        Me.SPIN_Hmeres2.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Hmeres2.Size = New System.Drawing.Size(40, 20)
        Me.SPIN_Hmeres2.TabIndex = 1
        '
        'Time_Ekteleshs
        '
        Me.Time_Ekteleshs.EditValue = New Date(2025, 7, 20, 0, 0, 0, 0)
        Me.Time_Ekteleshs.Location = New System.Drawing.Point(94, 52)
        Me.Time_Ekteleshs.Name = "Time_Ekteleshs"
        Me.Time_Ekteleshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Time_Ekteleshs.Properties.MaskSettings.Set("mask", "HH:mm")
        Me.Time_Ekteleshs.Size = New System.Drawing.Size(333, 20)
        Me.Time_Ekteleshs.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Περιοδικότητα:"
        '
        'TXT_Task_State
        '
        Me.TXT_Task_State.EditValue = ""
        Me.TXT_Task_State.Location = New System.Drawing.Point(117, 156)
        Me.TXT_Task_State.Name = "TXT_Task_State"
        Me.TXT_Task_State.Properties.ReadOnly = True
        Me.TXT_Task_State.Size = New System.Drawing.Size(258, 20)
        Me.TXT_Task_State.TabIndex = 7
        Me.TXT_Task_State.TabStop = False
        '
        'LabelControl8
        '
        Me.LabelControl8.ImageOptions.Image = CType(resources.GetObject("LabelControl8.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl8.Location = New System.Drawing.Point(433, 54)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Ρύθμιση Windows Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ρύθμιση ώρας" & _
    " εκτέλεσης.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.LabelControl8.SuperTip = SuperToolTip4
        Me.LabelControl8.TabIndex = 1000
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.Enabled = False
        Me.CHK_Enabled.Location = New System.Drawing.Point(94, 156)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Size = New System.Drawing.Size(17, 20)
        Me.CHK_Enabled.TabIndex = 6
        Me.CHK_Enabled.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Ώρα Εκτέλεσης:"
        '
        'TXT_Password
        '
        Me.TXT_Password.Location = New System.Drawing.Point(94, 130)
        Me.TXT_Password.Name = "TXT_Password"
        Me.TXT_Password.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_Password.Size = New System.Drawing.Size(333, 20)
        Me.TXT_Password.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Όνομα Χρήστη:"
        '
        'TXT_Username
        '
        Me.TXT_Username.Location = New System.Drawing.Point(94, 104)
        Me.TXT_Username.Name = "TXT_Username"
        Me.TXT_Username.Size = New System.Drawing.Size(333, 20)
        Me.TXT_Username.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.ImageOptions.Image = CType(resources.GetObject("LabelControl1.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl1.Location = New System.Drawing.Point(433, 106)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem13.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.LabelControl1.SuperTip = SuperToolTip5
        Me.LabelControl1.TabIndex = 1000
        '
        'BTN_Task_Add
        '
        Me.BTN_Task_Add.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Task_Add.Appearance.Options.UseBackColor = True
        Me.BTN_Task_Add.ImageOptions.Image = CType(resources.GetObject("BTN_Task_Add.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Task_Add.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Task_Add.Location = New System.Drawing.Point(381, 157)
        Me.BTN_Task_Add.Name = "BTN_Task_Add"
        Me.BTN_Task_Add.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Διαχείριση Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Καταχωρεί το Ta" & _
    "sk στον Windows Task Scheduler.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.BTN_Task_Add.SuperTip = SuperToolTip6
        Me.BTN_Task_Add.TabIndex = 8
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Κωδικός Χρήστη:"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "24 Ώρες"
        Me.ComboBoxEdit2.Enabled = False
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(267, 78)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"24 Ώρες"})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(160, 20)
        Me.ComboBoxEdit2.TabIndex = 3
        Me.ComboBoxEdit2.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 159)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = "Κατάσταση:"
        '
        'BTN_Task_Remove
        '
        Me.BTN_Task_Remove.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Task_Remove.Appearance.Options.UseBackColor = True
        Me.BTN_Task_Remove.ImageOptions.Image = CType(resources.GetObject("BTN_Task_Remove.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Task_Remove.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Task_Remove.Location = New System.Drawing.Point(407, 157)
        Me.BTN_Task_Remove.Name = "BTN_Task_Remove"
        Me.BTN_Task_Remove.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Διαχείριση Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Διαγράφει το " & _
    "Task στον Windows Task Scheduler.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Task_Remove.SuperTip = SuperToolTip7
        Me.BTN_Task_Remove.TabIndex = 9
        '
        'LabelControl25
        '
        Me.LabelControl25.ImageOptions.Image = CType(resources.GetObject("LabelControl25.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl25.Location = New System.Drawing.Point(433, 158)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Ρύθμιση Windows Task Scheduler.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>- Εμφάν" & _
    "ιση κατάστασης Task." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Προσθήκη Task." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Αφαίρεση Task.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.LabelControl25.SuperTip = SuperToolTip8
        Me.LabelControl25.TabIndex = 1000
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "Κάθε Μέρα"
        Me.ComboBoxEdit1.Enabled = False
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(94, 78)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Κάθε Μέρα"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(160, 20)
        Me.ComboBoxEdit1.TabIndex = 2
        Me.ComboBoxEdit1.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 249)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1519, 34)
        Me.Group_OK_Cancel.TabIndex = 46
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(1369, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 22
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 10
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.BTN_Check_Mail_Settings)
        Me.GroupControl3.Controls.Add(Me.CB_Email_SMTP_Type)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_SMTP_Port)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_SMTP_Address)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_Sender_Password)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_Sender_Username)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_Sender_Name)
        Me.GroupControl3.Controls.Add(Me.TXT_Email_Sender_Address)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.LabelControl15)
        Me.GroupControl3.Controls.Add(Me.LabelControl16)
        Me.GroupControl3.Controls.Add(Me.LabelControl17)
        Me.GroupControl3.Controls.Add(Me.LabelControl19)
        Me.GroupControl3.Controls.Add(Me.TXT_SMTP_Report)
        Me.GroupControl3.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(1056, 237)
        Me.GroupControl3.TabIndex = 48
        Me.GroupControl3.Text = "Στοιχεία Σύνδεσης με Mail Server"
        '
        'BTN_Check_Mail_Settings
        '
        Me.BTN_Check_Mail_Settings.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Mail_Settings.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Mail_Settings.Location = New System.Drawing.Point(171, 207)
        Me.BTN_Check_Mail_Settings.Name = "BTN_Check_Mail_Settings"
        Me.BTN_Check_Mail_Settings.Size = New System.Drawing.Size(250, 23)
        Me.BTN_Check_Mail_Settings.TabIndex = 17
        Me.BTN_Check_Mail_Settings.Text = "Εκτέλεση Ελέγχου"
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
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(160, 13)
        Me.LabelControl12.TabIndex = 13
        Me.LabelControl12.Text = "Διεύθυνση Αλληλογαρίας (Email):"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 56)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl13.TabIndex = 13
        Me.LabelControl13.Text = "Στοιχεία Αποστολέα (Name):"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 82)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl14.TabIndex = 13
        Me.LabelControl14.Text = "Όνομα Χρήστη (Username):"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(5, 108)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(138, 13)
        Me.LabelControl15.TabIndex = 13
        Me.LabelControl15.Text = "Κωδικός Χρήστη (Password):"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(146, 13)
        Me.LabelControl16.TabIndex = 13
        Me.LabelControl16.Text = "Διεύθυνση Διακομιστή (SMTP):"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 160)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl17.TabIndex = 13
        Me.LabelControl17.Text = "Πόρτα Διακομιστή (TCP Port):"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(120, 13)
        Me.LabelControl19.TabIndex = 13
        Me.LabelControl19.Text = "Τύπος Κρυπτογράφησης:"
        '
        'TXT_SMTP_Report
        '
        Me.TXT_SMTP_Report.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_SMTP_Report.Location = New System.Drawing.Point(427, 26)
        Me.TXT_SMTP_Report.Multiline = True
        Me.TXT_SMTP_Report.Name = "TXT_SMTP_Report"
        Me.TXT_SMTP_Report.ReadOnly = True
        Me.TXT_SMTP_Report.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_SMTP_Report.Size = New System.Drawing.Size(624, 204)
        Me.TXT_SMTP_Report.TabIndex = 12
        Me.TXT_SMTP_Report.TabStop = False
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
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Syndromes_Automation_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1529, 288)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Syndromes_Automation_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Syndromes_Automation_Settings"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.SPIN_Hmeres4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Hmeres3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Hmeres1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Hmeres2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Time_Ekteleshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Task_State.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Username.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CB_Email_SMTP_Type.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_SMTP_Port.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_SMTP_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Username.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email_Sender_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Username As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Time_Ekteleshs As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents TXT_Task_State As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Task_Remove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Task_Add As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Hmeres1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Hmeres4 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Hmeres3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Hmeres2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CB_Email_SMTP_Type As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TXT_Email_SMTP_Port As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_SMTP_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Username As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Name As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Sender_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_SMTP_Report As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Check_Mail_Settings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
