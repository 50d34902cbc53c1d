<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Settings_Apostoles
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Apostoles))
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
        GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        TXT_Mail_Subject = New DevExpress.XtraEditors.TextEdit()
        BTN_Report_Kartela_Synoptikh_Restore = New DevExpress.XtraEditors.SimpleButton()
        DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(components)
        BTN_Report_Kartela_Analytikh_Restore = New DevExpress.XtraEditors.SimpleButton()
        BTN_Report_Kartela_Synoptikh_Preview = New DevExpress.XtraEditors.SimpleButton()
        BTN_Report_Kartela_Analytikh_Preview = New DevExpress.XtraEditors.SimpleButton()
        BTN_Report_Kartela_Synoptikh_Edit = New DevExpress.XtraEditors.SimpleButton()
        BTN_Report_Kartela_Analytikh_Edit = New DevExpress.XtraEditors.SimpleButton()
        LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        BTN_Mail_Message_Preview = New DevExpress.XtraEditors.SimpleButton()
        LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        BTN_Mail_Message_Edit = New DevExpress.XtraEditors.SimpleButton()
        XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        TXT_SMS_CC = New DevExpress.XtraEditors.TextEdit()
        TXT_Email_Address_CC = New DevExpress.XtraEditors.TextEdit()
        LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        LUE_Prom_SMS = New DevExpress.XtraEditors.LookUpEdit()
        LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        LUE_Prom_Email = New DevExpress.XtraEditors.LookUpEdit()
        LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        LUE_Pel_SMS = New DevExpress.XtraEditors.LookUpEdit()
        LUE_Pel_Email = New DevExpress.XtraEditors.LookUpEdit()
        LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        TXT_SMS_Message = New DevExpress.XtraEditors.TextEdit()
        MemoEdit2 = New DevExpress.XtraEditors.MemoEdit()
        MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl1.SuspendLayout()
        CType(TXT_Mail_Subject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        XtraTabControl1.SuspendLayout()
        XtraTabPage2.SuspendLayout()
        CType(GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl6.SuspendLayout()
        CType(TXT_SMS_CC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(TXT_Email_Address_CC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl5.SuspendLayout()
        CType(LUE_Prom_SMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LUE_Prom_Email.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl4.SuspendLayout()
        CType(LUE_Pel_SMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LUE_Pel_Email.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage1.SuspendLayout()
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl2.SuspendLayout()
        CType(TXT_SMS_Message.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Group_OK_Cancel.SuspendLayout()
        SuspendLayout()
        ' 
        ' GroupControl1
        ' 
        GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        GroupControl1.Controls.Add(TXT_Mail_Subject)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Synoptikh_Restore)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Analytikh_Restore)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Synoptikh_Preview)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Analytikh_Preview)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Synoptikh_Edit)
        GroupControl1.Controls.Add(BTN_Report_Kartela_Analytikh_Edit)
        GroupControl1.Controls.Add(LabelControl19)
        GroupControl1.Controls.Add(LabelControl18)
        GroupControl1.Controls.Add(LabelControl12)
        GroupControl1.Controls.Add(BTN_Mail_Message_Preview)
        GroupControl1.Controls.Add(LabelControl14)
        GroupControl1.Controls.Add(LabelControl13)
        GroupControl1.Controls.Add(LabelControl6)
        GroupControl1.Controls.Add(LabelControl11)
        GroupControl1.Controls.Add(BTN_Mail_Message_Edit)
        GroupControl1.Location = New Point(8, 4)
        GroupControl1.Margin = New Padding(4)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New Size(1450, 333)
        GroupControl1.TabIndex = 41
        GroupControl1.Text = "Ρύθμιση Αποστολής Mail"
        GroupControl1.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' TXT_Mail_Subject
        ' 
        TXT_Mail_Subject.EditValue = "Αποστολή Καρτέλας Κινήσεων"
        TXT_Mail_Subject.Location = New Point(261, 38)
        TXT_Mail_Subject.Margin = New Padding(4)
        TXT_Mail_Subject.Name = "TXT_Mail_Subject"
        TXT_Mail_Subject.Size = New Size(1183, 26)
        TXT_Mail_Subject.TabIndex = 7
        ' 
        ' BTN_Report_Kartela_Synoptikh_Restore
        ' 
        BTN_Report_Kartela_Synoptikh_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Synoptikh_Restore.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Synoptikh_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Synoptikh_Restore.Location = New Point(340, 149)
        BTN_Report_Kartela_Synoptikh_Restore.Margin = New Padding(4)
        BTN_Report_Kartela_Synoptikh_Restore.Name = "BTN_Report_Kartela_Synoptikh_Restore"
        BTN_Report_Kartela_Synoptikh_Restore.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Synoptikh_Restore.Size = New Size(34, 34)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Επαναφορά προεγκατεστημένης μακέτας συνοπτικών οικονομικών κινήσεων.</color>"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        BTN_Report_Kartela_Synoptikh_Restore.SuperTip = SuperToolTip1
        BTN_Report_Kartela_Synoptikh_Restore.TabIndex = 15
        BTN_Report_Kartela_Synoptikh_Restore.ToolTipController = DefaultToolTipController1.DefaultController
        DefaultToolTipController1.DefaultController.AllowHtmlText = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = Color.FromArgb(CByte(255), CByte(224), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        DefaultToolTipController1.DefaultController.Rounded = True
        ' 
        ' BTN_Report_Kartela_Analytikh_Restore
        ' 
        BTN_Report_Kartela_Analytikh_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Analytikh_Restore.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Analytikh_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Analytikh_Restore.Location = New Point(340, 111)
        BTN_Report_Kartela_Analytikh_Restore.Margin = New Padding(4)
        BTN_Report_Kartela_Analytikh_Restore.Name = "BTN_Report_Kartela_Analytikh_Restore"
        BTN_Report_Kartela_Analytikh_Restore.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Analytikh_Restore.Size = New Size(34, 34)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Επαναφορά προεγκατεστημένης μακέτας αναλυτικών οικονομικών κινήσεων.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        BTN_Report_Kartela_Analytikh_Restore.SuperTip = SuperToolTip2
        BTN_Report_Kartela_Analytikh_Restore.TabIndex = 12
        BTN_Report_Kartela_Analytikh_Restore.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' BTN_Report_Kartela_Synoptikh_Preview
        ' 
        BTN_Report_Kartela_Synoptikh_Preview.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Synoptikh_Preview.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Synoptikh_Preview.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Synoptikh_Preview.Location = New Point(297, 149)
        BTN_Report_Kartela_Synoptikh_Preview.Margin = New Padding(4)
        BTN_Report_Kartela_Synoptikh_Preview.Name = "BTN_Report_Kartela_Synoptikh_Preview"
        BTN_Report_Kartela_Synoptikh_Preview.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Synoptikh_Preview.Size = New Size(34, 34)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "info"
        ToolTipItem3.Text = "<color=Red>Προεπισκόπηση μακέτας συνοπτικών οικονομικών κινήσεων.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        BTN_Report_Kartela_Synoptikh_Preview.SuperTip = SuperToolTip3
        BTN_Report_Kartela_Synoptikh_Preview.TabIndex = 14
        BTN_Report_Kartela_Synoptikh_Preview.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' BTN_Report_Kartela_Analytikh_Preview
        ' 
        BTN_Report_Kartela_Analytikh_Preview.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Analytikh_Preview.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Analytikh_Preview.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Analytikh_Preview.Location = New Point(297, 111)
        BTN_Report_Kartela_Analytikh_Preview.Margin = New Padding(4)
        BTN_Report_Kartela_Analytikh_Preview.Name = "BTN_Report_Kartela_Analytikh_Preview"
        BTN_Report_Kartela_Analytikh_Preview.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Analytikh_Preview.Size = New Size(34, 34)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Προεπισκόπηση μακέτας αναλυτικών οικονομικών κινήσεων.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        BTN_Report_Kartela_Analytikh_Preview.SuperTip = SuperToolTip4
        BTN_Report_Kartela_Analytikh_Preview.TabIndex = 11
        BTN_Report_Kartela_Analytikh_Preview.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' BTN_Report_Kartela_Synoptikh_Edit
        ' 
        BTN_Report_Kartela_Synoptikh_Edit.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Synoptikh_Edit.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Synoptikh_Edit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Synoptikh_Edit.Location = New Point(254, 149)
        BTN_Report_Kartela_Synoptikh_Edit.Margin = New Padding(4)
        BTN_Report_Kartela_Synoptikh_Edit.Name = "BTN_Report_Kartela_Synoptikh_Edit"
        BTN_Report_Kartela_Synoptikh_Edit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Synoptikh_Edit.Size = New Size(34, 34)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        BTN_Report_Kartela_Synoptikh_Edit.SuperTip = SuperToolTip5
        BTN_Report_Kartela_Synoptikh_Edit.TabIndex = 13
        BTN_Report_Kartela_Synoptikh_Edit.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' BTN_Report_Kartela_Analytikh_Edit
        ' 
        BTN_Report_Kartela_Analytikh_Edit.ImageOptions.Image = CType(resources.GetObject("BTN_Report_Kartela_Analytikh_Edit.ImageOptions.Image"), System.Drawing.Image)
        BTN_Report_Kartela_Analytikh_Edit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Report_Kartela_Analytikh_Edit.Location = New Point(254, 111)
        BTN_Report_Kartela_Analytikh_Edit.Margin = New Padding(4)
        BTN_Report_Kartela_Analytikh_Edit.Name = "BTN_Report_Kartela_Analytikh_Edit"
        BTN_Report_Kartela_Analytikh_Edit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Report_Kartela_Analytikh_Edit.Size = New Size(34, 34)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        BTN_Report_Kartela_Analytikh_Edit.SuperTip = SuperToolTip6
        BTN_Report_Kartela_Analytikh_Edit.TabIndex = 10
        BTN_Report_Kartela_Analytikh_Edit.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' LabelControl19
        ' 
        LabelControl19.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl19.Appearance.Options.UseForeColor = True
        LabelControl19.Location = New Point(8, 156)
        LabelControl19.Margin = New Padding(4)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New Size(233, 19)
        LabelControl19.TabIndex = 64
        LabelControl19.Text = "Συνοπτική Μακέτα Οικονομικών:"
        ' 
        ' LabelControl18
        ' 
        LabelControl18.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl18.Appearance.Options.UseForeColor = True
        LabelControl18.Location = New Point(8, 118)
        LabelControl18.Margin = New Padding(4)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New Size(234, 19)
        LabelControl18.TabIndex = 63
        LabelControl18.Text = "Αναλυτική Μακέτα Οικονομικών:"
        ' 
        ' LabelControl12
        ' 
        LabelControl12.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl12.Appearance.Options.UseForeColor = True
        LabelControl12.Location = New Point(6, 82)
        LabelControl12.Margin = New Padding(4)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New Size(62, 19)
        LabelControl12.TabIndex = 62
        LabelControl12.Text = "Μήνυμα:"
        ' 
        ' BTN_Mail_Message_Preview
        ' 
        BTN_Mail_Message_Preview.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_Message_Preview.ImageOptions.Image"), System.Drawing.Image)
        BTN_Mail_Message_Preview.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Mail_Message_Preview.Location = New Point(297, 73)
        BTN_Mail_Message_Preview.Margin = New Padding(4)
        BTN_Mail_Message_Preview.Name = "BTN_Mail_Message_Preview"
        BTN_Mail_Message_Preview.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Mail_Message_Preview.Size = New Size(34, 34)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Προεπισκόπηση μηνύματος e-mail</color>"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        BTN_Mail_Message_Preview.SuperTip = SuperToolTip7
        BTN_Mail_Message_Preview.TabIndex = 9
        BTN_Mail_Message_Preview.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' LabelControl14
        ' 
        LabelControl14.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl14.Appearance.Options.UseForeColor = True
        LabelControl14.Location = New Point(384, 156)
        LabelControl14.Margin = New Padding(4)
        LabelControl14.Name = "LabelControl14"
        LabelControl14.Size = New Size(214, 19)
        LabelControl14.TabIndex = 60
        LabelControl14.Text = "(Επισυναπτόμενο Αρχείο PDF)"
        ' 
        ' LabelControl13
        ' 
        LabelControl13.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl13.Appearance.Options.UseForeColor = True
        LabelControl13.Location = New Point(384, 118)
        LabelControl13.Margin = New Padding(4)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New Size(214, 19)
        LabelControl13.TabIndex = 60
        LabelControl13.Text = "(Επισυναπτόμενο Αρχείο PDF)"
        ' 
        ' LabelControl6
        ' 
        LabelControl6.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl6.Appearance.Options.UseForeColor = True
        LabelControl6.Location = New Point(384, 80)
        LabelControl6.Margin = New Padding(4)
        LabelControl6.Name = "LabelControl6"
        LabelControl6.Size = New Size(177, 19)
        LabelControl6.TabIndex = 60
        LabelControl6.Text = "(Εμπλουτισμένο Κείμενο)"
        ' 
        ' LabelControl11
        ' 
        LabelControl11.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl11.Appearance.Options.UseForeColor = True
        LabelControl11.Location = New Point(6, 41)
        LabelControl11.Margin = New Padding(4)
        LabelControl11.Name = "LabelControl11"
        LabelControl11.Size = New Size(43, 19)
        LabelControl11.TabIndex = 60
        LabelControl11.Text = "Θέμα:"
        ' 
        ' BTN_Mail_Message_Edit
        ' 
        BTN_Mail_Message_Edit.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_Message_Edit.ImageOptions.Image"), System.Drawing.Image)
        BTN_Mail_Message_Edit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        BTN_Mail_Message_Edit.Location = New Point(254, 73)
        BTN_Mail_Message_Edit.Margin = New Padding(4)
        BTN_Mail_Message_Edit.Name = "BTN_Mail_Message_Edit"
        BTN_Mail_Message_Edit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        BTN_Mail_Message_Edit.Size = New Size(34, 34)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        BTN_Mail_Message_Edit.SuperTip = SuperToolTip8
        BTN_Mail_Message_Edit.TabIndex = 8
        BTN_Mail_Message_Edit.ToolTipController = DefaultToolTipController1.DefaultController
        BTN_Mail_Message_Edit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        ' 
        ' XtraTabControl1
        ' 
        XtraTabControl1.Location = New Point(9, 9)
        XtraTabControl1.Margin = New Padding(4)
        XtraTabControl1.Name = "XtraTabControl1"
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        XtraTabControl1.Size = New Size(1467, 722)
        XtraTabControl1.TabIndex = 42
        XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage2, XtraTabPage1, XtraTabPage3})
        ' 
        ' XtraTabPage2
        ' 
        XtraTabPage2.Appearance.Header.BackColor = Color.Lavender
        XtraTabPage2.Appearance.Header.Options.UseBackColor = True
        XtraTabPage2.Controls.Add(GroupControl6)
        XtraTabPage2.Controls.Add(GroupControl5)
        XtraTabPage2.Controls.Add(GroupControl4)
        XtraTabPage2.Margin = New Padding(4)
        XtraTabPage2.Name = "XtraTabPage2"
        XtraTabPage2.Size = New Size(1465, 687)
        XtraTabPage2.Text = "Πεδία ERP"
        ' 
        ' GroupControl6
        ' 
        GroupControl6.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        GroupControl6.AppearanceCaption.Options.UseBorderColor = True
        GroupControl6.Controls.Add(TXT_SMS_CC)
        GroupControl6.Controls.Add(TXT_Email_Address_CC)
        GroupControl6.Controls.Add(LabelControl10)
        GroupControl6.Controls.Add(LabelControl8)
        GroupControl6.Controls.Add(CheckEdit3)
        GroupControl6.Controls.Add(LabelControl9)
        GroupControl6.Location = New Point(8, 460)
        GroupControl6.Margin = New Padding(4)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New Size(1452, 219)
        GroupControl6.TabIndex = 42
        GroupControl6.Text = "Κοινές Ρυθμίσεις"
        GroupControl6.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' TXT_SMS_CC
        ' 
        TXT_SMS_CC.Location = New Point(296, 76)
        TXT_SMS_CC.Margin = New Padding(4)
        TXT_SMS_CC.Name = "TXT_SMS_CC"
        TXT_SMS_CC.Size = New Size(552, 26)
        TXT_SMS_CC.TabIndex = 6
        ' 
        ' TXT_Email_Address_CC
        ' 
        TXT_Email_Address_CC.Location = New Point(296, 38)
        TXT_Email_Address_CC.Margin = New Padding(4)
        TXT_Email_Address_CC.Name = "TXT_Email_Address_CC"
        TXT_Email_Address_CC.Size = New Size(553, 26)
        TXT_Email_Address_CC.TabIndex = 5
        ' 
        ' LabelControl10
        ' 
        LabelControl10.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl10.Appearance.Options.UseForeColor = True
        LabelControl10.Location = New Point(8, 82)
        LabelControl10.Margin = New Padding(4)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New Size(216, 19)
        LabelControl10.TabIndex = 60
        LabelControl10.Text = "Τηλέφωνο Κοινοποίησης SMS:"
        ' 
        ' LabelControl8
        ' 
        LabelControl8.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl8.Appearance.Options.UseForeColor = True
        LabelControl8.Location = New Point(8, 42)
        LabelControl8.Margin = New Padding(4)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New Size(224, 19)
        LabelControl8.TabIndex = 60
        LabelControl8.Text = "Διεύθυνση Κοινοποίησης Email:"
        ' 
        ' CheckEdit3
        ' 
        CheckEdit3.Location = New Point(254, 228)
        CheckEdit3.Margin = New Padding(4)
        CheckEdit3.Name = "CheckEdit3"
        CheckEdit3.Properties.Caption = ""
        CheckEdit3.Size = New Size(36, 27)
        CheckEdit3.TabIndex = 75
        ' 
        ' LabelControl9
        ' 
        LabelControl9.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl9.Appearance.Options.UseForeColor = True
        LabelControl9.Location = New Point(8, 232)
        LabelControl9.Margin = New Padding(4)
        LabelControl9.Name = "LabelControl9"
        LabelControl9.Size = New Size(175, 19)
        LabelControl9.TabIndex = 61
        LabelControl9.Text = "Ενεργοποίηση Ρύθμισης:"
        ' 
        ' GroupControl5
        ' 
        GroupControl5.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        GroupControl5.AppearanceCaption.Options.UseBorderColor = True
        GroupControl5.Controls.Add(LUE_Prom_SMS)
        GroupControl5.Controls.Add(LabelControl2)
        GroupControl5.Controls.Add(LUE_Prom_Email)
        GroupControl5.Controls.Add(LabelControl3)
        GroupControl5.Location = New Point(4, 232)
        GroupControl5.Margin = New Padding(4)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New Size(1452, 219)
        GroupControl5.TabIndex = 42
        GroupControl5.Text = "Στοιχεία Προμηθευτών"
        GroupControl5.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' LUE_Prom_SMS
        ' 
        LUE_Prom_SMS.Location = New Point(298, 76)
        LUE_Prom_SMS.Margin = New Padding(4)
        LUE_Prom_SMS.Name = "LUE_Prom_SMS"
        LUE_Prom_SMS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LUE_Prom_SMS.Size = New Size(554, 26)
        LUE_Prom_SMS.TabIndex = 4
        ' 
        ' LabelControl2
        ' 
        LabelControl2.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl2.Appearance.Options.UseForeColor = True
        LabelControl2.Location = New Point(8, 80)
        LabelControl2.Margin = New Padding(4)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New Size(276, 19)
        LabelControl2.TabIndex = 60
        LabelControl2.Text = "Πεδίο Τηλεφώνου για αποστολές SMS:"
        ' 
        ' LUE_Prom_Email
        ' 
        LUE_Prom_Email.Location = New Point(298, 38)
        LUE_Prom_Email.Margin = New Padding(4)
        LUE_Prom_Email.Name = "LUE_Prom_Email"
        LUE_Prom_Email.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LUE_Prom_Email.Size = New Size(555, 26)
        LUE_Prom_Email.TabIndex = 3
        ' 
        ' LabelControl3
        ' 
        LabelControl3.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl3.Appearance.Options.UseForeColor = True
        LabelControl3.Location = New Point(8, 42)
        LabelControl3.Margin = New Padding(4)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New Size(282, 19)
        LabelControl3.TabIndex = 60
        LabelControl3.Text = "Πεδίο Διεύθυνσης για αποστολές Email:"
        ' 
        ' GroupControl4
        ' 
        GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        GroupControl4.Controls.Add(LUE_Pel_SMS)
        GroupControl4.Controls.Add(LUE_Pel_Email)
        GroupControl4.Controls.Add(LabelControl7)
        GroupControl4.Controls.Add(LabelControl1)
        GroupControl4.Location = New Point(8, 4)
        GroupControl4.Margin = New Padding(4)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New Size(1452, 219)
        GroupControl4.TabIndex = 42
        GroupControl4.Text = "Στοιχεία Πελατών"
        GroupControl4.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' LUE_Pel_SMS
        ' 
        LUE_Pel_SMS.Location = New Point(296, 76)
        LUE_Pel_SMS.Margin = New Padding(4)
        LUE_Pel_SMS.Name = "LUE_Pel_SMS"
        LUE_Pel_SMS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LUE_Pel_SMS.Size = New Size(552, 26)
        LUE_Pel_SMS.TabIndex = 2
        ' 
        ' LUE_Pel_Email
        ' 
        LUE_Pel_Email.Location = New Point(296, 38)
        LUE_Pel_Email.Margin = New Padding(4)
        LUE_Pel_Email.Name = "LUE_Pel_Email"
        LUE_Pel_Email.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LUE_Pel_Email.Size = New Size(553, 26)
        LUE_Pel_Email.TabIndex = 1
        ' 
        ' LabelControl7
        ' 
        LabelControl7.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl7.Appearance.Options.UseForeColor = True
        LabelControl7.Location = New Point(8, 82)
        LabelControl7.Margin = New Padding(4)
        LabelControl7.Name = "LabelControl7"
        LabelControl7.Size = New Size(276, 19)
        LabelControl7.TabIndex = 60
        LabelControl7.Text = "Πεδίο Τηλεφώνου για αποστολές SMS:"
        ' 
        ' LabelControl1
        ' 
        LabelControl1.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl1.Appearance.Options.UseForeColor = True
        LabelControl1.Location = New Point(8, 42)
        LabelControl1.Margin = New Padding(4)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New Size(282, 19)
        LabelControl1.TabIndex = 60
        LabelControl1.Text = "Πεδίο Διεύθυνσης για αποστολές Email:"
        ' 
        ' XtraTabPage1
        ' 
        XtraTabPage1.Appearance.Header.BackColor = Color.Lavender
        XtraTabPage1.Appearance.Header.Options.UseBackColor = True
        XtraTabPage1.Controls.Add(GroupControl2)
        XtraTabPage1.Controls.Add(GroupControl1)
        XtraTabPage1.Margin = New Padding(4)
        XtraTabPage1.Name = "XtraTabPage1"
        XtraTabPage1.Size = New Size(1465, 687)
        XtraTabPage1.Text = "Οικονομική Καρτέλα Πελάτη"
        ' 
        ' GroupControl2
        ' 
        GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        GroupControl2.Controls.Add(TXT_SMS_Message)
        GroupControl2.Controls.Add(MemoEdit2)
        GroupControl2.Controls.Add(MemoEdit1)
        GroupControl2.Controls.Add(LabelControl5)
        GroupControl2.Controls.Add(LabelControl15)
        GroupControl2.Controls.Add(LabelControl4)
        GroupControl2.Location = New Point(8, 346)
        GroupControl2.Margin = New Padding(4)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New Size(1450, 333)
        GroupControl2.TabIndex = 41
        GroupControl2.Text = "Ρύθμιση Αποστολής SMS"
        GroupControl2.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' TXT_SMS_Message
        ' 
        TXT_SMS_Message.EditValue = "Το υπόλοιπο σας έχει διαμορωθει στα [%YPOL%] €"
        TXT_SMS_Message.Location = New Point(261, 37)
        TXT_SMS_Message.Name = "TXT_SMS_Message"
        TXT_SMS_Message.Size = New Size(1183, 26)
        TXT_SMS_Message.TabIndex = 16
        ' 
        ' MemoEdit2
        ' 
        MemoEdit2.EditValue = "- Το υπόλοιπο του λογαριασμού με Α.Φ.Μ [%AFM%], έχει διαμορωθει στα [%YPOL%] €" & vbCrLf & "- Το υπόλοιπό σας έως [%HM%] είναι [%YPOL%] €"
        MemoEdit2.Location = New Point(261, 171)
        MemoEdit2.Name = "MemoEdit2"
        MemoEdit2.Properties.ReadOnly = True
        MemoEdit2.Size = New Size(1183, 96)
        MemoEdit2.TabIndex = 70
        ' 
        ' MemoEdit1
        ' 
        MemoEdit1.EditValue = "Ημ. Ελέγχου Υπολοίπου = [%HM%]" & vbCrLf & "Οικονομικό Υπόλοιπο = [%YPOL%]" & vbCrLf & "ΑΦΜ = [%AFM%]"
        MemoEdit1.Location = New Point(261, 69)
        MemoEdit1.Name = "MemoEdit1"
        MemoEdit1.Properties.ReadOnly = True
        MemoEdit1.Size = New Size(1183, 96)
        MemoEdit1.TabIndex = 70
        ' 
        ' LabelControl5
        ' 
        LabelControl5.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl5.Appearance.Options.UseForeColor = True
        LabelControl5.Location = New Point(6, 40)
        LabelControl5.Margin = New Padding(4)
        LabelControl5.Name = "LabelControl5"
        LabelControl5.Size = New Size(62, 19)
        LabelControl5.TabIndex = 60
        LabelControl5.Text = "Μήνυμα:"
        ' 
        ' LabelControl15
        ' 
        LabelControl15.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl15.Appearance.Options.UseForeColor = True
        LabelControl15.Location = New Point(6, 71)
        LabelControl15.Margin = New Padding(4)
        LabelControl15.Name = "LabelControl15"
        LabelControl15.Size = New Size(179, 19)
        LabelControl15.TabIndex = 60
        LabelControl15.Text = "Μεταβλητές Μηνυμάτων:"
        ' 
        ' LabelControl4
        ' 
        LabelControl4.Appearance.ForeColor = Color.FromArgb(CByte(40), CByte(40), CByte(40))
        LabelControl4.Appearance.Options.UseForeColor = True
        LabelControl4.Location = New Point(6, 173)
        LabelControl4.Margin = New Padding(4)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New Size(196, 19)
        LabelControl4.TabIndex = 60
        LabelControl4.Text = "Παραδείγματα Μηνυμάτων:"
        ' 
        ' XtraTabPage3
        ' 
        XtraTabPage3.Appearance.Header.BackColor = Color.Lavender
        XtraTabPage3.Appearance.Header.Options.UseBackColor = True
        XtraTabPage3.Margin = New Padding(4)
        XtraTabPage3.Name = "XtraTabPage3"
        XtraTabPage3.Size = New Size(1465, 687)
        XtraTabPage3.Text = "Υπόλοιπα Πελατών"
        ' 
        ' Group_OK_Cancel
        ' 
        Group_OK_Cancel.Controls.Add(BTN_Cancel)
        Group_OK_Cancel.Controls.Add(BTN_OK)
        Group_OK_Cancel.Location = New Point(9, 738)
        Group_OK_Cancel.Margin = New Padding(4)
        Group_OK_Cancel.Name = "Group_OK_Cancel"
        Group_OK_Cancel.ShowCaption = False
        Group_OK_Cancel.Size = New Size(1467, 50)
        Group_OK_Cancel.TabIndex = 44
        Group_OK_Cancel.Text = "GroupControl1"
        Group_OK_Cancel.ToolTipController = DefaultToolTipController1.DefaultController
        ' 
        ' BTN_Cancel
        ' 
        BTN_Cancel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        BTN_Cancel.DialogResult = DialogResult.Cancel
        BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        BTN_Cancel.Location = New Point(1242, 7)
        BTN_Cancel.Margin = New Padding(4)
        BTN_Cancel.Name = "BTN_Cancel"
        BTN_Cancel.Size = New Size(218, 35)
        BTN_Cancel.TabIndex = 10
        BTN_Cancel.Text = "Ακύρωση"
        ' 
        ' BTN_OK
        ' 
        BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        BTN_OK.Location = New Point(8, 7)
        BTN_OK.Margin = New Padding(4)
        BTN_OK.Name = "BTN_OK"
        BTN_OK.Size = New Size(218, 35)
        BTN_OK.TabIndex = 9
        BTN_OK.Text = "Καταχώρηση"
        ' 
        ' Settings_Apostoles
        ' 
        DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        AutoScaleDimensions = New SizeF(9F, 19F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1486, 798)
        Controls.Add(Group_OK_Cancel)
        Controls.Add(XtraTabControl1)
        FormBorderStyle = FormBorderStyle.Fixed3D
        IconOptions.Image = CType(resources.GetObject("Settings_Apostoles.IconOptions.Image"), System.Drawing.Image)
        Margin = New Padding(4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Settings_Apostoles"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Ρυθμίσεις Αποστολής"
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        GroupControl1.PerformLayout()
        CType(TXT_Mail_Subject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabControl1.ResumeLayout(False)
        XtraTabPage2.ResumeLayout(False)
        CType(GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl6.ResumeLayout(False)
        GroupControl6.PerformLayout()
        CType(TXT_SMS_CC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Email_Address_CC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        GroupControl5.PerformLayout()
        CType(LUE_Prom_SMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Prom_Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl4.ResumeLayout(False)
        GroupControl4.PerformLayout()
        CType(LUE_Pel_SMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Pel_Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage1.ResumeLayout(False)
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        GroupControl2.PerformLayout()
        CType(TXT_SMS_Message.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Group_OK_Cancel.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Report_Kartela_Synoptikh_Preview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Report_Kartela_Analytikh_Preview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Report_Kartela_Synoptikh_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Report_Kartela_Analytikh_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Mail_Message_Preview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Mail_Message_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Pel_Email As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Pel_SMS As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Prom_SMS As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Prom_Email As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_SMS_CC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email_Address_CC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Mail_Subject As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Report_Kartela_Analytikh_Restore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Report_Kartela_Synoptikh_Restore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_SMS_Message As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
End Class
