<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Astheneis_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Astheneis_Add_Edit))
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
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Reset_Doctor = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Doctors = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.DT_Hm_Gennhshs = New DevExpress.XtraEditors.DateEdit()
        Me.TXT_Hlikia = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_AMKA = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Patrwnymo = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Onoma = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Epwnymo = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Reset_Polh = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Polh = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Stoixeia_Syggenh1 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Stoixeia_Syggenh2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Thl_Syggenh2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Thl_Syggenh1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Thl_Kinhto = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Polh_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Nomos_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Xwra_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_TK = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Thl_Stathero = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Email = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Nomos_Text = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Xwra_Text = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Arithmos = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Dieythynsh = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Katasthma_Synergaths = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Katasthma_Elledor = New DevExpress.XtraEditors.LookUpEdit()
        Me.RDG_Katasthma = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Reset_Pelaths_ERP = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Sync_From_ERP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Pelaths_Lianikhs = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.Memo_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Doctors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Hm_Gennhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Hm_Gennhshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Hlikia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_AMKA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Patrwnymo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LUE_Polh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Stoixeia_Syggenh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Stoixeia_Syggenh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl_Syggenh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl_Syggenh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl_Kinhto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Polh_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Nomos_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Xwra_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_TK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl_Stathero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Nomos_Text.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Xwra_Text.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Arithmos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Dieythynsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.LUE_Katasthma_Synergaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katasthma_Elledor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDG_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.LUE_Pelaths_Lianikhs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LabelControl24)
        Me.GroupControl1.Controls.Add(Me.BTN_Reset_Doctor)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LUE_Doctors)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.DT_Hm_Gennhshs)
        Me.GroupControl1.Controls.Add(Me.TXT_Hlikia)
        Me.GroupControl1.Controls.Add(Me.TXT_AMKA)
        Me.GroupControl1.Controls.Add(Me.TXT_Patrwnymo)
        Me.GroupControl1.Controls.Add(Me.TXT_Onoma)
        Me.GroupControl1.Controls.Add(Me.TXT_Epwnymo)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(647, 214)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Στοιχεία Ασθενούς"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl24
        '
        Me.LabelControl24.ImageOptions.Image = CType(resources.GetObject("LabelControl24.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl24.Location = New System.Drawing.Point(625, 187)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Σύνδεση με Γιατρό.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Προαιρετικό Πεδίο.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LabelControl24.SuperTip = SuperToolTip1
        Me.LabelControl24.TabIndex = 999
        '
        'BTN_Reset_Doctor
        '
        Me.BTN_Reset_Doctor.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Reset_Doctor.Appearance.Options.UseBackColor = True
        Me.BTN_Reset_Doctor.ImageOptions.Image = CType(resources.GetObject("BTN_Reset_Doctor.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Reset_Doctor.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Reset_Doctor.Location = New System.Drawing.Point(599, 185)
        Me.BTN_Reset_Doctor.Name = "BTN_Reset_Doctor"
        Me.BTN_Reset_Doctor.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Σύνδεση με Γιατρό.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Κατάργηση Επιλογής.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Reset_Doctor.SuperTip = SuperToolTip2
        Me.BTN_Reset_Doctor.TabIndex = 1005
        Me.BTN_Reset_Doctor.TabStop = False
        '
        'LabelControl16
        '
        Me.LabelControl16.ImageOptions.Image = CType(resources.GetObject("LabelControl16.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl16.Location = New System.Drawing.Point(625, 83)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Όνομα Ασθενούς.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.LabelControl16.SuperTip = SuperToolTip3
        Me.LabelControl16.TabIndex = 999
        Me.LabelControl16.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'DefaultToolTipController1
        '
        Me.DefaultToolTipController1.DefaultController.AllowHtmlText = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        Me.DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        Me.DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(625, 57)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Επώνυμο Ασθενούς.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.LabelControl15.SuperTip = SuperToolTip4
        Me.LabelControl15.TabIndex = 999
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LUE_Doctors
        '
        Me.LUE_Doctors.Location = New System.Drawing.Point(88, 185)
        Me.LUE_Doctors.Name = "LUE_Doctors"
        Me.LUE_Doctors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Doctors.Properties.NullText = "[Δεν έχετε επιλέξει Γιατρό...]"
        Me.LUE_Doctors.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Doctors.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Doctors.Size = New System.Drawing.Size(505, 20)
        Me.LUE_Doctors.TabIndex = 6
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(6, 189)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl14.TabIndex = 19
        Me.LabelControl14.Text = "Γιατρός:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 163)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Ημ. Γέννησης:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 137)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "ΑΜΚΑ:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(5, 110)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl20.TabIndex = 19
        Me.LabelControl20.Text = "Πατρώνυμο:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(4, 84)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "Όνομα:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Επώνυμο:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'DT_Hm_Gennhshs
        '
        Me.DT_Hm_Gennhshs.EditValue = Nothing
        Me.DT_Hm_Gennhshs.Location = New System.Drawing.Point(88, 159)
        Me.DT_Hm_Gennhshs.Name = "DT_Hm_Gennhshs"
        Me.DT_Hm_Gennhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hm_Gennhshs.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hm_Gennhshs.Size = New System.Drawing.Size(181, 20)
        ToolTipItem5.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipItem5.Text = "Ορισμός ημερομηνίας προγραμματισμένης έναρξης. Η <b>πρώτη</b> ανανέωση της συνδρομ" &
    "ής θα εμφανιστεί στην λίστα ανανεώσεων την συγκεκριμένη ημερομηνία"
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.DT_Hm_Gennhshs.SuperTip = SuperToolTip5
        Me.DT_Hm_Gennhshs.TabIndex = 5
        '
        'TXT_Hlikia
        '
        Me.TXT_Hlikia.Location = New System.Drawing.Point(275, 159)
        Me.TXT_Hlikia.Name = "TXT_Hlikia"
        Me.TXT_Hlikia.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Hlikia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Hlikia.Properties.ReadOnly = True
        Me.TXT_Hlikia.Size = New System.Drawing.Size(345, 20)
        Me.TXT_Hlikia.TabIndex = 18
        Me.TXT_Hlikia.TabStop = False
        '
        'TXT_AMKA
        '
        Me.TXT_AMKA.Location = New System.Drawing.Point(88, 133)
        Me.TXT_AMKA.Name = "TXT_AMKA"
        Me.TXT_AMKA.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_AMKA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_AMKA.Properties.MaxLength = 11
        Me.TXT_AMKA.Size = New System.Drawing.Size(532, 20)
        Me.TXT_AMKA.TabIndex = 4
        '
        'TXT_Patrwnymo
        '
        Me.TXT_Patrwnymo.Location = New System.Drawing.Point(88, 107)
        Me.TXT_Patrwnymo.Name = "TXT_Patrwnymo"
        Me.TXT_Patrwnymo.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Patrwnymo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Patrwnymo.Properties.MaxLength = 50
        Me.TXT_Patrwnymo.Size = New System.Drawing.Size(532, 20)
        Me.TXT_Patrwnymo.TabIndex = 3
        '
        'TXT_Onoma
        '
        Me.TXT_Onoma.Location = New System.Drawing.Point(88, 81)
        Me.TXT_Onoma.Name = "TXT_Onoma"
        Me.TXT_Onoma.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Onoma.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Onoma.Properties.MaxLength = 50
        Me.TXT_Onoma.Size = New System.Drawing.Size(532, 20)
        Me.TXT_Onoma.TabIndex = 2
        '
        'TXT_Epwnymo
        '
        Me.TXT_Epwnymo.Location = New System.Drawing.Point(88, 55)
        Me.TXT_Epwnymo.Name = "TXT_Epwnymo"
        Me.TXT_Epwnymo.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Epwnymo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Epwnymo.Properties.MaxLength = 100
        Me.TXT_Epwnymo.Size = New System.Drawing.Size(532, 20)
        Me.TXT_Epwnymo.TabIndex = 1
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(88, 29)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(532, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(6, 110)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Τ.Κ. / Διεύθυνση / Αριθμός:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 497)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1428, 34)
        Me.Group_OK_Cancel.TabIndex = 7
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(1278, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 25
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 24
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(6, 161)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Τηλέφωνο Σταθερό:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(6, 188)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl11.TabIndex = 19
        Me.LabelControl11.Text = "Τηλέφωνο Κινητό:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(6, 214)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(169, 13)
        Me.LabelControl12.TabIndex = 19
        Me.LabelControl12.Text = "Συγγενής 1 (Τηλέφωνο / Στοιχεια):"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.LabelControl23)
        Me.GroupControl2.Controls.Add(Me.BTN_Reset_Polh)
        Me.GroupControl2.Controls.Add(Me.LUE_Polh)
        Me.GroupControl2.Controls.Add(Me.TXT_Stoixeia_Syggenh1)
        Me.GroupControl2.Controls.Add(Me.TXT_Stoixeia_Syggenh2)
        Me.GroupControl2.Controls.Add(Me.TXT_Thl_Syggenh2)
        Me.GroupControl2.Controls.Add(Me.TXT_Thl_Syggenh1)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LabelControl22)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.TXT_Thl_Kinhto)
        Me.GroupControl2.Controls.Add(Me.TXT_Polh_ID)
        Me.GroupControl2.Controls.Add(Me.TXT_Nomos_ID)
        Me.GroupControl2.Controls.Add(Me.TXT_Xwra_ID)
        Me.GroupControl2.Controls.Add(Me.TXT_TK)
        Me.GroupControl2.Controls.Add(Me.TXT_Thl_Stathero)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.TXT_Email)
        Me.GroupControl2.Controls.Add(Me.TXT_Nomos_Text)
        Me.GroupControl2.Controls.Add(Me.TXT_Xwra_Text)
        Me.GroupControl2.Controls.Add(Me.TXT_Arithmos)
        Me.GroupControl2.Controls.Add(Me.TXT_Dieythynsh)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 226)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(647, 265)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Στοιχεία Επικοινωνίας"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl23
        '
        Me.LabelControl23.ImageOptions.Image = CType(resources.GetObject("LabelControl23.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl23.Location = New System.Drawing.Point(625, 83)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Πόλη Κατοικίας Ασθενούς.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο (Μόνο αν η εξυπηρέτηση γίνεται από κατάστημα της Earplu" &
    "s).<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem5)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.LabelControl23.SuperTip = SuperToolTip6
        Me.LabelControl23.TabIndex = 22
        '
        'BTN_Reset_Polh
        '
        Me.BTN_Reset_Polh.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Reset_Polh.Appearance.Options.UseBackColor = True
        Me.BTN_Reset_Polh.ImageOptions.Image = CType(resources.GetObject("BTN_Reset_Polh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Reset_Polh.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Reset_Polh.Location = New System.Drawing.Point(599, 81)
        Me.BTN_Reset_Polh.Name = "BTN_Reset_Polh"
        Me.BTN_Reset_Polh.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Πόλη Κατοικίας Ασθενούς.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Κατάργηση Επιλογής.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem6)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Reset_Polh.SuperTip = SuperToolTip7
        Me.BTN_Reset_Polh.TabIndex = 1005
        Me.BTN_Reset_Polh.TabStop = False
        '
        'LUE_Polh
        '
        Me.LUE_Polh.Location = New System.Drawing.Point(275, 81)
        Me.LUE_Polh.Name = "LUE_Polh"
        Me.LUE_Polh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Polh.Properties.DropDownRows = 10
        Me.LUE_Polh.Properties.NullText = "[Δεν έχετε επιλέξει Πόλη...]"
        Me.LUE_Polh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Polh.Size = New System.Drawing.Size(318, 20)
        Me.LUE_Polh.TabIndex = 1
        '
        'TXT_Stoixeia_Syggenh1
        '
        Me.TXT_Stoixeia_Syggenh1.Location = New System.Drawing.Point(275, 211)
        Me.TXT_Stoixeia_Syggenh1.Name = "TXT_Stoixeia_Syggenh1"
        Me.TXT_Stoixeia_Syggenh1.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Stoixeia_Syggenh1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Stoixeia_Syggenh1.Properties.MaxLength = 200
        Me.TXT_Stoixeia_Syggenh1.Size = New System.Drawing.Size(345, 20)
        Me.TXT_Stoixeia_Syggenh1.TabIndex = 9
        '
        'TXT_Stoixeia_Syggenh2
        '
        Me.TXT_Stoixeia_Syggenh2.Location = New System.Drawing.Point(275, 237)
        Me.TXT_Stoixeia_Syggenh2.Name = "TXT_Stoixeia_Syggenh2"
        Me.TXT_Stoixeia_Syggenh2.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Stoixeia_Syggenh2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Stoixeia_Syggenh2.Properties.MaxLength = 200
        Me.TXT_Stoixeia_Syggenh2.Size = New System.Drawing.Size(345, 20)
        Me.TXT_Stoixeia_Syggenh2.TabIndex = 11
        '
        'TXT_Thl_Syggenh2
        '
        Me.TXT_Thl_Syggenh2.Location = New System.Drawing.Point(181, 237)
        Me.TXT_Thl_Syggenh2.Name = "TXT_Thl_Syggenh2"
        Me.TXT_Thl_Syggenh2.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Thl_Syggenh2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Thl_Syggenh2.Properties.MaxLength = 10
        Me.TXT_Thl_Syggenh2.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Thl_Syggenh2.TabIndex = 10
        '
        'TXT_Thl_Syggenh1
        '
        Me.TXT_Thl_Syggenh1.Location = New System.Drawing.Point(181, 211)
        Me.TXT_Thl_Syggenh1.Name = "TXT_Thl_Syggenh1"
        Me.TXT_Thl_Syggenh1.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Thl_Syggenh1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Thl_Syggenh1.Properties.MaxLength = 10
        Me.TXT_Thl_Syggenh1.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Thl_Syggenh1.TabIndex = 8
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(6, 135)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Email:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(5, 86)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl22.TabIndex = 19
        Me.LabelControl22.Text = "Πόλη:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl21.TabIndex = 19
        Me.LabelControl21.Text = "Νομός:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl19.TabIndex = 19
        Me.LabelControl19.Text = "Χώρα:"
        '
        'TXT_Thl_Kinhto
        '
        Me.TXT_Thl_Kinhto.EditValue = ""
        Me.TXT_Thl_Kinhto.Location = New System.Drawing.Point(181, 185)
        Me.TXT_Thl_Kinhto.Name = "TXT_Thl_Kinhto"
        Me.TXT_Thl_Kinhto.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Thl_Kinhto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Thl_Kinhto.Properties.MaxLength = 10
        Me.TXT_Thl_Kinhto.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Thl_Kinhto.TabIndex = 7
        '
        'TXT_Polh_ID
        '
        Me.TXT_Polh_ID.EditValue = ""
        Me.TXT_Polh_ID.Enabled = False
        Me.TXT_Polh_ID.Location = New System.Drawing.Point(181, 81)
        Me.TXT_Polh_ID.Name = "TXT_Polh_ID"
        Me.TXT_Polh_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Polh_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Polh_ID.Properties.MaxLength = 4
        Me.TXT_Polh_ID.Properties.ReadOnly = True
        Me.TXT_Polh_ID.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Polh_ID.TabIndex = 2
        Me.TXT_Polh_ID.TabStop = False
        '
        'TXT_Nomos_ID
        '
        Me.TXT_Nomos_ID.EditValue = ""
        Me.TXT_Nomos_ID.Enabled = False
        Me.TXT_Nomos_ID.Location = New System.Drawing.Point(181, 55)
        Me.TXT_Nomos_ID.Name = "TXT_Nomos_ID"
        Me.TXT_Nomos_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Nomos_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Nomos_ID.Properties.MaxLength = 6
        Me.TXT_Nomos_ID.Properties.ReadOnly = True
        Me.TXT_Nomos_ID.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Nomos_ID.TabIndex = 2
        Me.TXT_Nomos_ID.TabStop = False
        '
        'TXT_Xwra_ID
        '
        Me.TXT_Xwra_ID.EditValue = ""
        Me.TXT_Xwra_ID.Enabled = False
        Me.TXT_Xwra_ID.Location = New System.Drawing.Point(181, 29)
        Me.TXT_Xwra_ID.Name = "TXT_Xwra_ID"
        Me.TXT_Xwra_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Xwra_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Xwra_ID.Properties.MaxLength = 4
        Me.TXT_Xwra_ID.Properties.ReadOnly = True
        Me.TXT_Xwra_ID.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Xwra_ID.TabIndex = 2
        Me.TXT_Xwra_ID.TabStop = False
        '
        'TXT_TK
        '
        Me.TXT_TK.EditValue = ""
        Me.TXT_TK.Location = New System.Drawing.Point(181, 107)
        Me.TXT_TK.Name = "TXT_TK"
        Me.TXT_TK.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_TK.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_TK.Properties.MaxLength = 5
        Me.TXT_TK.Size = New System.Drawing.Size(88, 20)
        Me.TXT_TK.TabIndex = 2
        '
        'TXT_Thl_Stathero
        '
        Me.TXT_Thl_Stathero.Location = New System.Drawing.Point(181, 159)
        Me.TXT_Thl_Stathero.Name = "TXT_Thl_Stathero"
        Me.TXT_Thl_Stathero.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Thl_Stathero.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Thl_Stathero.Properties.MaxLength = 10
        Me.TXT_Thl_Stathero.Size = New System.Drawing.Size(88, 20)
        Me.TXT_Thl_Stathero.TabIndex = 6
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(6, 240)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(169, 13)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Συγγενής 2 (Τηλέφωνο / Στοιχεια):"
        '
        'TXT_Email
        '
        Me.TXT_Email.Location = New System.Drawing.Point(181, 133)
        Me.TXT_Email.Name = "TXT_Email"
        Me.TXT_Email.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Email.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Email.Properties.MaxLength = 100
        Me.TXT_Email.Size = New System.Drawing.Size(439, 20)
        Me.TXT_Email.TabIndex = 5
        '
        'TXT_Nomos_Text
        '
        Me.TXT_Nomos_Text.Enabled = False
        Me.TXT_Nomos_Text.Location = New System.Drawing.Point(275, 55)
        Me.TXT_Nomos_Text.Name = "TXT_Nomos_Text"
        Me.TXT_Nomos_Text.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Nomos_Text.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Nomos_Text.Properties.MaxLength = 100
        Me.TXT_Nomos_Text.Properties.ReadOnly = True
        Me.TXT_Nomos_Text.Size = New System.Drawing.Size(345, 20)
        Me.TXT_Nomos_Text.TabIndex = 2
        Me.TXT_Nomos_Text.TabStop = False
        '
        'TXT_Xwra_Text
        '
        Me.TXT_Xwra_Text.Enabled = False
        Me.TXT_Xwra_Text.Location = New System.Drawing.Point(275, 29)
        Me.TXT_Xwra_Text.Name = "TXT_Xwra_Text"
        Me.TXT_Xwra_Text.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Xwra_Text.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Xwra_Text.Properties.MaxLength = 100
        Me.TXT_Xwra_Text.Properties.ReadOnly = True
        Me.TXT_Xwra_Text.Size = New System.Drawing.Size(345, 20)
        Me.TXT_Xwra_Text.TabIndex = 2
        Me.TXT_Xwra_Text.TabStop = False
        '
        'TXT_Arithmos
        '
        Me.TXT_Arithmos.EditValue = ""
        Me.TXT_Arithmos.Location = New System.Drawing.Point(555, 107)
        Me.TXT_Arithmos.Name = "TXT_Arithmos"
        Me.TXT_Arithmos.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Arithmos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Arithmos.Properties.MaxLength = 5
        Me.TXT_Arithmos.Size = New System.Drawing.Size(65, 20)
        Me.TXT_Arithmos.TabIndex = 4
        '
        'TXT_Dieythynsh
        '
        Me.TXT_Dieythynsh.Location = New System.Drawing.Point(275, 107)
        Me.TXT_Dieythynsh.Name = "TXT_Dieythynsh"
        Me.TXT_Dieythynsh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Dieythynsh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Dieythynsh.Properties.MaxLength = 100
        Me.TXT_Dieythynsh.Size = New System.Drawing.Size(274, 20)
        Me.TXT_Dieythynsh.TabIndex = 3
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.LabelControl18)
        Me.GroupControl3.Controls.Add(Me.LabelControl17)
        Me.GroupControl3.Controls.Add(Me.LUE_Katasthma_Synergaths)
        Me.GroupControl3.Controls.Add(Me.LUE_Katasthma_Elledor)
        Me.GroupControl3.Controls.Add(Me.RDG_Katasthma)
        Me.GroupControl3.Location = New System.Drawing.Point(659, 6)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(647, 150)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Κατάστημα Εξυπηρέτησης"
        Me.GroupControl3.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl18
        '
        Me.LabelControl18.ImageOptions.Image = CType(resources.GetObject("LabelControl18.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl18.Location = New System.Drawing.Point(626, 57)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Κατάστημα Εξυπηρέτησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "Θα πρέπει να επιλέξετε είτε κατάστημα της Elledor, είτε συνεργάτη του δικτύου.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem7)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.LabelControl18.SuperTip = SuperToolTip8
        Me.LabelControl18.TabIndex = 999
        Me.LabelControl18.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl17
        '
        Me.LabelControl17.ImageOptions.Image = CType(resources.GetObject("LabelControl17.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl17.Location = New System.Drawing.Point(626, 31)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Κατάστημα Εξυπηρέτησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "Θα πρέπει να επιλέξετε είτε κατάστημα της Elledor, είτε συνεργάτη του δικτύου.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.LabelControl17.SuperTip = SuperToolTip9
        Me.LabelControl17.TabIndex = 999
        Me.LabelControl17.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LUE_Katasthma_Synergaths
        '
        Me.LUE_Katasthma_Synergaths.Enabled = False
        Me.LUE_Katasthma_Synergaths.Location = New System.Drawing.Point(140, 55)
        Me.LUE_Katasthma_Synergaths.Name = "LUE_Katasthma_Synergaths"
        Me.LUE_Katasthma_Synergaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthma_Synergaths.Properties.NullText = "[Δεν έχετε επιλέξει Συνεργάτη...]"
        Me.LUE_Katasthma_Synergaths.Properties.ReadOnly = True
        Me.LUE_Katasthma_Synergaths.Size = New System.Drawing.Size(480, 20)
        Me.LUE_Katasthma_Synergaths.TabIndex = 3
        '
        'LUE_Katasthma_Elledor
        '
        Me.LUE_Katasthma_Elledor.Location = New System.Drawing.Point(140, 29)
        Me.LUE_Katasthma_Elledor.Name = "LUE_Katasthma_Elledor"
        Me.LUE_Katasthma_Elledor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthma_Elledor.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα...]"
        Me.LUE_Katasthma_Elledor.Size = New System.Drawing.Size(480, 20)
        Me.LUE_Katasthma_Elledor.TabIndex = 2
        '
        'RDG_Katasthma
        '
        Me.RDG_Katasthma.EditValue = "1"
        Me.RDG_Katasthma.Location = New System.Drawing.Point(4, 22)
        Me.RDG_Katasthma.Name = "RDG_Katasthma"
        Me.RDG_Katasthma.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.RDG_Katasthma.Properties.Appearance.Options.UseBackColor = True
        Me.RDG_Katasthma.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RDG_Katasthma.Properties.Columns = 1
        Me.RDG_Katasthma.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Καταστήματα Elledor:"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Δίκτυο Συνεργατών:")})
        Me.RDG_Katasthma.Size = New System.Drawing.Size(130, 60)
        Me.RDG_Katasthma.TabIndex = 1
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl4.Controls.Add(Me.LabelControl5)
        Me.GroupControl4.Controls.Add(Me.BTN_Reset_Pelaths_ERP)
        Me.GroupControl4.Controls.Add(Me.BTN_Sync_From_ERP)
        Me.GroupControl4.Controls.Add(Me.LabelControl7)
        Me.GroupControl4.Controls.Add(Me.LUE_Pelaths_Lianikhs)
        Me.GroupControl4.Location = New System.Drawing.Point(659, 162)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(647, 58)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = "Στοιχεία Τιμολογούμενου "
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl5
        '
        Me.LabelControl5.ImageOptions.Image = CType(resources.GetObject("LabelControl5.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl5.Location = New System.Drawing.Point(625, 31)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem10.Text = "<color=Red>Σύνδεση με πελάτη από το ERP.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Te" &
    "al>Προαιρετικό Πεδίο." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Μπορείτε να κάνετε σύνδεση με πελάτη από το ERP (Τιμολογού" &
    "μενος).<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.LabelControl5.SuperTip = SuperToolTip10
        Me.LabelControl5.TabIndex = 999
        '
        'BTN_Reset_Pelaths_ERP
        '
        Me.BTN_Reset_Pelaths_ERP.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Reset_Pelaths_ERP.Appearance.Options.UseBackColor = True
        Me.BTN_Reset_Pelaths_ERP.ImageOptions.Image = CType(resources.GetObject("BTN_Reset_Pelaths_ERP.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Reset_Pelaths_ERP.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Reset_Pelaths_ERP.Location = New System.Drawing.Point(573, 29)
        Me.BTN_Reset_Pelaths_ERP.Name = "BTN_Reset_Pelaths_ERP"
        Me.BTN_Reset_Pelaths_ERP.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Σύνδεση με πελάτη από το ERP.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Te" &
    "al>Κατάργηση Επιλογής.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem10)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.BTN_Reset_Pelaths_ERP.SuperTip = SuperToolTip11
        Me.BTN_Reset_Pelaths_ERP.TabIndex = 1005
        Me.BTN_Reset_Pelaths_ERP.TabStop = False
        '
        'BTN_Sync_From_ERP
        '
        Me.BTN_Sync_From_ERP.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Sync_From_ERP.Appearance.Options.UseBackColor = True
        Me.BTN_Sync_From_ERP.ImageOptions.Image = CType(resources.GetObject("BTN_Sync_From_ERP.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Sync_From_ERP.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Sync_From_ERP.Location = New System.Drawing.Point(599, 29)
        Me.BTN_Sync_From_ERP.Name = "BTN_Sync_From_ERP"
        Me.BTN_Sync_From_ERP.Size = New System.Drawing.Size(20, 18)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem13.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem11)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.BTN_Sync_From_ERP.SuperTip = SuperToolTip12
        Me.BTN_Sync_From_ERP.TabIndex = 1005
        Me.BTN_Sync_From_ERP.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Πελάτης Λιανικής ERP:"
        '
        'LUE_Pelaths_Lianikhs
        '
        Me.LUE_Pelaths_Lianikhs.Location = New System.Drawing.Point(140, 29)
        Me.LUE_Pelaths_Lianikhs.Name = "LUE_Pelaths_Lianikhs"
        Me.LUE_Pelaths_Lianikhs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pelaths_Lianikhs.Properties.NullText = "[Δεν έχετε επιλέξει Πελάτη Λιανικής...]"
        Me.LUE_Pelaths_Lianikhs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Pelaths_Lianikhs.Size = New System.Drawing.Size(427, 20)
        Me.LUE_Pelaths_Lianikhs.TabIndex = 1
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl5.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl5.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl5.Controls.Add(Me.Memo_Shmeiwseis)
        Me.GroupControl5.Location = New System.Drawing.Point(659, 226)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(647, 265)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "Σημειώσεις"
        Me.GroupControl5.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.EditValue = True
        Me.CHK_Enabled.Location = New System.Drawing.Point(5, 237)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = "Ενεργός Ασθενής:"
        Me.CHK_Enabled.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CHK_Enabled.Size = New System.Drawing.Size(154, 20)
        Me.CHK_Enabled.TabIndex = 2
        '
        'Memo_Shmeiwseis
        '
        Me.Memo_Shmeiwseis.Location = New System.Drawing.Point(5, 26)
        Me.Memo_Shmeiwseis.Name = "Memo_Shmeiwseis"
        Me.Memo_Shmeiwseis.Properties.MaxLength = 2000
        Me.Memo_Shmeiwseis.Size = New System.Drawing.Size(637, 203)
        Me.Memo_Shmeiwseis.TabIndex = 1
        '
        'GroupControl6
        '
        Me.GroupControl6.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        Me.GroupControl6.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl6.Controls.Add(Me.SimpleButton1)
        Me.GroupControl6.Location = New System.Drawing.Point(1312, 6)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(122, 485)
        Me.GroupControl6.TabIndex = 6
        Me.GroupControl6.Text = "Επιλογές"
        Me.GroupControl6.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.Location = New System.Drawing.Point(5, 27)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(112, 75)
        Me.SimpleButton1.TabIndex = 999
        Me.SimpleButton1.Text = "Κινήσεις Γιατρών"
        '
        'LabelControl25
        '
        Me.LabelControl25.ImageOptions.Image = CType(resources.GetObject("LabelControl25.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl25.Location = New System.Drawing.Point(625, 135)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem13.Text = "<color=Red>Όνομα Ασθενούς.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Υποχρεωτικό Πεδίο.<color" &
    ">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem12)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.LabelControl25.SuperTip = SuperToolTip13
        Me.LabelControl25.TabIndex = 999
        '
        'Astheneis_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1441, 537)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Astheneis_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Astheneis_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Astheneis_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προσθήκη Ασθενούς"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Doctors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Hm_Gennhshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Hm_Gennhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Hlikia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_AMKA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Patrwnymo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.LUE_Polh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Stoixeia_Syggenh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Stoixeia_Syggenh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl_Syggenh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl_Syggenh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl_Kinhto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Polh_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Nomos_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Xwra_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_TK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl_Stathero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Nomos_Text.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Xwra_Text.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Arithmos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Dieythynsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.LUE_Katasthma_Synergaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Katasthma_Elledor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDG_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.LUE_Pelaths_Lianikhs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Memo_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Epwnymo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Hlikia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Onoma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DT_Hm_Gennhshs As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RDG_Katasthma As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LUE_Katasthma_Synergaths As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Katasthma_Elledor As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Dieythynsh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_AMKA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Stoixeia_Syggenh2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl_Syggenh1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl_Kinhto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl_Stathero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Doctors As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Stoixeia_Syggenh1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl_Syggenh2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Pelaths_Lianikhs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Email As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Patrwnymo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Xwra_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Nomos_Text As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Xwra_Text As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUE_Polh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Polh_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Nomos_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Arithmos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_TK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BTN_Sync_From_ERP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Reset_Doctor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Reset_Polh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Reset_Pelaths_ERP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
End Class
