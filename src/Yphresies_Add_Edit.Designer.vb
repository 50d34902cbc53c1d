Partial Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Yphresies_Add_Edit))
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Mono_Energa = New DevExpress.XtraEditors.CheckEdit()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Eidh_ERP = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.Spin_Periodikothta = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Katakermatismos = New DevExpress.XtraEditors.CheckEdit()
        Me.SPIN_i00_Tim_Pwlhshs = New DevExpress.XtraEditors.SpinEdit()
        Me.LUE_Eidh_Katakermatismou = New DevExpress.XtraEditors.LookUpEdit()
        Me.SPIN_i00_Tim_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.COMBO_Periodikothta = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TXT_Kwdikos_Eidous_ERP = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos_Eidous_Katakermatismou = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Aitiologia_Timologhshs = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.RDG_Typos = New DevExpress.XtraEditors.RadioGroup()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Memo_Plhrhs_Perigrafh = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Chk_Show_Only_Enabled = New DevExpress.XtraEditors.CheckButton()
        Me.BTN_Sync_Times = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Layout_Restore = New DevExpress.XtraEditors.SimpleButton()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_Mono_Energa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Eidh_ERP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_i00_Tim_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Eidh_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_i00_Tim_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COMBO_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos_Eidous_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Aitiologia_Timologhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDG_Typos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Memo_Plhrhs_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.CHK_Mono_Energa)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LUE_Eidh_ERP)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.Spin_Periodikothta)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.CHK_Katakermatismos)
        Me.GroupControl1.Controls.Add(Me.SPIN_i00_Tim_Pwlhshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Eidh_Katakermatismou)
        Me.GroupControl1.Controls.Add(Me.SPIN_i00_Tim_Agoras)
        Me.GroupControl1.Controls.Add(Me.COMBO_Periodikothta)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos_Eidous_ERP)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.TXT_Perigrafh)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos_Eidous_Katakermatismou)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(267, 1)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1239, 227)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Υπηρεσίας"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CHK_Mono_Energa
        '
        Me.CHK_Mono_Energa.Location = New System.Drawing.Point(224, 151)
        Me.CHK_Mono_Energa.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CHK_Mono_Energa.Name = "CHK_Mono_Energa"
        Me.CHK_Mono_Energa.Properties.Caption = ""
        Me.CHK_Mono_Energa.Size = New System.Drawing.Size(24, 27)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Ειδών Αποθήκης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Εμφάνιση μόνο " &
    "των ενεργών Ειδών.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CHK_Mono_Energa.SuperTip = SuperToolTip1
        Me.CHK_Mono_Energa.TabIndex = 5
        Me.CHK_Mono_Energa.ToolTipController = Me.DefaultToolTipController1.DefaultController
        Me.CHK_Mono_Energa.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.ImageOptions.Image = CType(resources.GetObject("LabelControl5.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl5.Location = New System.Drawing.Point(1208, 115)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 19)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.LabelControl5.SuperTip = SuperToolTip2
        Me.LabelControl5.TabIndex = 1000
        '
        'LUE_Eidh_ERP
        '
        Me.LUE_Eidh_ERP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_Eidh_ERP.Location = New System.Drawing.Point(380, 151)
        Me.LUE_Eidh_ERP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LUE_Eidh_ERP.Name = "LUE_Eidh_ERP"
        Me.LUE_Eidh_ERP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Eidh_ERP.Properties.NullText = "[Δεν έχετε επιλέξει είδος αποθήκης ERP...]"
        Me.LUE_Eidh_ERP.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Eidh_ERP.Size = New System.Drawing.Size(819, 26)
        ToolTipItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipItem3.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip6.Items.Add(ToolTipItem3)
        Me.LUE_Eidh_ERP.SuperTip = SuperToolTip6
        Me.LUE_Eidh_ERP.TabIndex = 6
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 155)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(165, 19)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Είδος Αποθήκης (ERP):"
        '
        'LabelControl15
        '
        Me.LabelControl15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(1208, 77)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 19)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem14.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem3)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip17.Items.Add(ToolTipItem14)
        SuperToolTip17.MaxWidth = 500
        Me.LabelControl15.SuperTip = SuperToolTip17
        Me.LabelControl15.TabIndex = 1000
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Spin_Periodikothta
        '
        Me.Spin_Periodikothta.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Spin_Periodikothta.Location = New System.Drawing.Point(256, 75)
        Me.Spin_Periodikothta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Spin_Periodikothta.Name = "Spin_Periodikothta"
        Me.Spin_Periodikothta.Properties.BeepOnError = True
        Me.Spin_Periodikothta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Periodikothta.Properties.MaskSettings.Set("mask", "d")
        Me.Spin_Periodikothta.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Periodikothta.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Spin_Periodikothta.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Spin_Periodikothta.Size = New System.Drawing.Size(114, 28)
        ToolTipItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipItem13.Text = "Ορισμός της περιόδου ανανέωσης της υπηρεσίας. Μπορείτε να ορίσετε αν η υπηρεσία π" &
    "ρέπει να ανανεωθεί ανά 2 έτη ή ανά 12 μήνες."
        SuperToolTip16.Items.Add(ToolTipItem13)
        Me.Spin_Periodikothta.SuperTip = SuperToolTip16
        Me.Spin_Periodikothta.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 193)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(177, 19)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Τιμή Αγοράς / Πώλησης:"
        '
        'CHK_Katakermatismos
        '
        Me.CHK_Katakermatismos.Location = New System.Drawing.Point(224, 111)
        Me.CHK_Katakermatismos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CHK_Katakermatismos.Name = "CHK_Katakermatismos"
        Me.CHK_Katakermatismos.Properties.Caption = ""
        Me.CHK_Katakermatismos.Size = New System.Drawing.Size(24, 27)
        ToolTipItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip4.Items.Add(ToolTipItem6)
        Me.CHK_Katakermatismos.SuperTip = SuperToolTip4
        Me.CHK_Katakermatismos.TabIndex = 3
        '
        'SPIN_i00_Tim_Pwlhshs
        '
        Me.SPIN_i00_Tim_Pwlhshs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SPIN_i00_Tim_Pwlhshs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_i00_Tim_Pwlhshs.Enabled = False
        Me.SPIN_i00_Tim_Pwlhshs.Location = New System.Drawing.Point(718, 189)
        Me.SPIN_i00_Tim_Pwlhshs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SPIN_i00_Tim_Pwlhshs.Name = "SPIN_i00_Tim_Pwlhshs"
        Me.SPIN_i00_Tim_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_i00_Tim_Pwlhshs.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_i00_Tim_Pwlhshs.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_i00_Tim_Pwlhshs.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_i00_Tim_Pwlhshs.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_i00_Tim_Pwlhshs.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_i00_Tim_Pwlhshs.Properties.ReadOnly = True
        Me.SPIN_i00_Tim_Pwlhshs.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_i00_Tim_Pwlhshs.Size = New System.Drawing.Size(480, 28)
        Me.SPIN_i00_Tim_Pwlhshs.TabIndex = 2
        Me.SPIN_i00_Tim_Pwlhshs.TabStop = False
        '
        'LUE_Eidh_Katakermatismou
        '
        Me.LUE_Eidh_Katakermatismou.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_Eidh_Katakermatismou.Enabled = False
        Me.LUE_Eidh_Katakermatismou.Location = New System.Drawing.Point(380, 111)
        Me.LUE_Eidh_Katakermatismou.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LUE_Eidh_Katakermatismou.Name = "LUE_Eidh_Katakermatismou"
        Me.LUE_Eidh_Katakermatismou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Eidh_Katakermatismou.Properties.NullText = "[Δεν έχετε επιλέξει Υπηρεσία Κατακερματισμού...]"
        Me.LUE_Eidh_Katakermatismou.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Eidh_Katakermatismou.Size = New System.Drawing.Size(819, 26)
        ToolTipItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipItem4.Text = "Επιλογή είδους κατακερματισμού. Είναι το είδος που θα παρακολουθεί τα κόστη αγορώ" &
    "ν για τις συγκεκριμένες υπηρεσίες."
        SuperToolTip9.Items.Add(ToolTipItem4)
        Me.LUE_Eidh_Katakermatismou.SuperTip = SuperToolTip9
        Me.LUE_Eidh_Katakermatismou.TabIndex = 4
        '
        'SPIN_i00_Tim_Agoras
        '
        Me.SPIN_i00_Tim_Agoras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SPIN_i00_Tim_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_i00_Tim_Agoras.Enabled = False
        Me.SPIN_i00_Tim_Agoras.Location = New System.Drawing.Point(224, 189)
        Me.SPIN_i00_Tim_Agoras.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SPIN_i00_Tim_Agoras.Name = "SPIN_i00_Tim_Agoras"
        Me.SPIN_i00_Tim_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_i00_Tim_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_i00_Tim_Agoras.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_i00_Tim_Agoras.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_i00_Tim_Agoras.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_i00_Tim_Agoras.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_i00_Tim_Agoras.Properties.ReadOnly = True
        Me.SPIN_i00_Tim_Agoras.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_i00_Tim_Agoras.Size = New System.Drawing.Size(480, 28)
        Me.SPIN_i00_Tim_Agoras.TabIndex = 2
        Me.SPIN_i00_Tim_Agoras.TabStop = False
        '
        'COMBO_Periodikothta
        '
        Me.COMBO_Periodikothta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.COMBO_Periodikothta.EditValue = ""
        Me.COMBO_Periodikothta.Location = New System.Drawing.Point(380, 75)
        Me.COMBO_Periodikothta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.COMBO_Periodikothta.Name = "COMBO_Periodikothta"
        Me.COMBO_Periodikothta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.COMBO_Periodikothta.Properties.NullText = "[Δεν έχετε επιλέξει Περιοδικότητα Ανανέωσης...]"
        Me.COMBO_Periodikothta.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.COMBO_Periodikothta.Size = New System.Drawing.Size(819, 26)
        ToolTipItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipItem10.Text = "Ορισμός της περιόδου ανανέωσης της υπηρεσίας. Μπορείτε να ορίσετε αν η υπηρεσία π" &
    "ρέπει να ανανεωθεί ανά 2 έτη ή ανά 12 μήνες."
        SuperToolTip11.Items.Add(ToolTipItem10)
        Me.COMBO_Periodikothta.SuperTip = SuperToolTip11
        Me.COMBO_Periodikothta.TabIndex = 2
        '
        'TXT_Kwdikos_Eidous_ERP
        '
        Me.TXT_Kwdikos_Eidous_ERP.EditValue = ""
        Me.TXT_Kwdikos_Eidous_ERP.Enabled = False
        Me.TXT_Kwdikos_Eidous_ERP.Location = New System.Drawing.Point(256, 151)
        Me.TXT_Kwdikos_Eidous_ERP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Kwdikos_Eidous_ERP.Name = "TXT_Kwdikos_Eidous_ERP"
        Me.TXT_Kwdikos_Eidous_ERP.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwdikos_Eidous_ERP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwdikos_Eidous_ERP.Properties.ReadOnly = True
        Me.TXT_Kwdikos_Eidous_ERP.Size = New System.Drawing.Size(114, 26)
        Me.TXT_Kwdikos_Eidous_ERP.TabIndex = 200
        Me.TXT_Kwdikos_Eidous_ERP.TabStop = False
        Me.TXT_Kwdikos_Eidous_ERP.ToolTip = "Κωδικός Είδους Αποθήκης"
        Me.TXT_Kwdikos_Eidous_ERP.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 79)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(195, 19)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Περιοδικότητα Ανανέωσης:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 117)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(206, 19)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Πώληση με Κατακερματισμό:"
        '
        'TXT_Perigrafh
        '
        Me.TXT_Perigrafh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Perigrafh.EditValue = ""
        Me.TXT_Perigrafh.Location = New System.Drawing.Point(380, 38)
        Me.TXT_Perigrafh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Perigrafh.Name = "TXT_Perigrafh"
        Me.TXT_Perigrafh.Properties.MaxLength = 200
        Me.TXT_Perigrafh.Size = New System.Drawing.Size(852, 26)
        ToolTipItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipItem16.Text = "Η περιγραφή της Υπηρεσίας με την οποία θα εμφανίζεται στις λίστες"
        SuperToolTip21.Items.Add(ToolTipItem16)
        Me.TXT_Perigrafh.SuperTip = SuperToolTip21
        Me.TXT_Perigrafh.TabIndex = 0
        '
        'TXT_Kwdikos_Eidous_Katakermatismou
        '
        Me.TXT_Kwdikos_Eidous_Katakermatismou.EditValue = ""
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Enabled = False
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Location = New System.Drawing.Point(256, 113)
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Name = "TXT_Kwdikos_Eidous_Katakermatismou"
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Properties.ReadOnly = True
        Me.TXT_Kwdikos_Eidous_Katakermatismou.Size = New System.Drawing.Size(114, 26)
        Me.TXT_Kwdikos_Eidous_Katakermatismou.TabIndex = 200
        Me.TXT_Kwdikos_Eidous_Katakermatismou.TabStop = False
        Me.TXT_Kwdikos_Eidous_Katakermatismou.ToolTip = "Κωδικός Είδους Κατακερματισμού (Αγοράς)"
        Me.TXT_Kwdikos_Eidous_Katakermatismou.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = "Νέος..."
        Me.TXT_Kwdikos.Enabled = False
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(256, 37)
        Me.TXT_Kwdikos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwdikos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(114, 26)
        Me.TXT_Kwdikos.TabIndex = 200
        Me.TXT_Kwdikos.TabStop = False
        Me.TXT_Kwdikos.ToolTip = "Κωδικός Υπηρεσίας"
        Me.TXT_Kwdikos.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 42)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(158, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Κωδικός / Περιγραφή:"
        '
        'TXT_Aitiologia_Timologhshs
        '
        Me.TXT_Aitiologia_Timologhshs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Aitiologia_Timologhshs.EditValue = ""
        Me.TXT_Aitiologia_Timologhshs.Location = New System.Drawing.Point(195, 38)
        Me.TXT_Aitiologia_Timologhshs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Aitiologia_Timologhshs.Name = "TXT_Aitiologia_Timologhshs"
        Me.TXT_Aitiologia_Timologhshs.Properties.MaxLength = 200
        Me.TXT_Aitiologia_Timologhshs.Size = New System.Drawing.Size(832, 26)
        ToolTipItem20.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipItem20.Text = "Η περιγραφή της Υπηρεσίας με την οποία θα εμφανίζεται στις λίστες"
        SuperToolTip22.Items.Add(ToolTipItem20)
        Me.TXT_Aitiologia_Timologhshs.SuperTip = SuperToolTip22
        Me.TXT_Aitiologia_Timologhshs.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 42)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(181, 19)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Αιτιολογία (Τιμολόγηση):"
        '
        'RDG_Typos
        '
        Me.RDG_Typos.EditValue = "1"
        Me.RDG_Typos.Location = New System.Drawing.Point(69, 32)
        Me.RDG_Typos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RDG_Typos.Name = "RDG_Typos"
        Me.RDG_Typos.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RDG_Typos.Properties.Appearance.Options.UseBackColor = True
        Me.RDG_Typos.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RDG_Typos.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Κανονική"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Κατακερματισμού")})
        Me.RDG_Typos.Properties.Padding = New System.Windows.Forms.Padding(4, 1, 4, 4)
        Me.RDG_Typos.Size = New System.Drawing.Size(172, 77)
        Me.RDG_Typos.TabIndex = 0
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.EditValue = True
        Me.CHK_Enabled.Location = New System.Drawing.Point(75, 187)
        Me.CHK_Enabled.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Size = New System.Drawing.Size(24, 27)
        ToolTipItem22.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipItem22.Text = resources.GetString("ToolTipItem11.Text")
        SuperToolTip26.Items.Add(ToolTipItem22)
        Me.CHK_Enabled.SuperTip = SuperToolTip26
        Me.CHK_Enabled.TabIndex = 1
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 41)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(50, 19)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Τύπος:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 193)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 19)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Ενεργή:"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Memo_Plhrhs_Perigrafh)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.TXT_Aitiologia_Timologhshs)
        Me.GroupControl2.Location = New System.Drawing.Point(1515, 1)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1035, 227)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.TabStop = True
        Me.GroupControl2.Text = "Στοιχεία Επιλεγμένου Είδους Αποθήκης"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Memo_Plhrhs_Perigrafh
        '
        Me.Memo_Plhrhs_Perigrafh.Location = New System.Drawing.Point(8, 107)
        Me.Memo_Plhrhs_Perigrafh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Memo_Plhrhs_Perigrafh.Name = "Memo_Plhrhs_Perigrafh"
        Me.Memo_Plhrhs_Perigrafh.Properties.MaxLength = 1500
        Me.Memo_Plhrhs_Perigrafh.Size = New System.Drawing.Size(1020, 114)
        Me.Memo_Plhrhs_Perigrafh.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(8, 79)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(194, 19)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Πλήρης Περιγραφή Είδους:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(9, 1191)
        Me.Group_OK_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(2541, 50)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(2316, 7)
        Me.BTN_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(218, 35)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(8, 7)
        Me.BTN_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(218, 35)
        Me.BTN_OK.TabIndex = 1
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.Chk_Show_Only_Enabled)
        Me.GroupControl3.Controls.Add(Me.BTN_Sync_Times)
        Me.GroupControl3.Controls.Add(Me.BTN_Layout_Restore)
        Me.GroupControl3.Controls.Add(Me.Grid_List)
        Me.GroupControl3.Location = New System.Drawing.Point(9, 237)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(2541, 946)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.TabStop = True
        Me.GroupControl3.Text = "Συνδρομές Υπηρεσίας"
        Me.GroupControl3.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Chk_Show_Only_Enabled
        '
        Me.Chk_Show_Only_Enabled.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Only_Enabled.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Only_Enabled.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Chk_Show_Only_Enabled.Location = New System.Drawing.Point(2499, 38)
        Me.Chk_Show_Only_Enabled.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Chk_Show_Only_Enabled.Name = "Chk_Show_Only_Enabled"
        Me.Chk_Show_Only_Enabled.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.Chk_Show_Only_Enabled.Size = New System.Drawing.Size(34, 34)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Προβολή μόνο των Ενεργών Συνδρομών.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "<color=Teal> Αν ενεργοποιηθεί, προβλάλει μόνο τις ενεργές Συνδρομές της Υπηρεσί" &
    "ας.</color>"
        SuperToolTip23.Items.Add(ToolTipTitleItem4)
        SuperToolTip23.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip23.Items.Add(ToolTipItem9)
        SuperToolTip23.MaxWidth = 500
        Me.Chk_Show_Only_Enabled.SuperTip = SuperToolTip23
        Me.Chk_Show_Only_Enabled.TabIndex = 3
        Me.Chk_Show_Only_Enabled.TabStop = False
        '
        'BTN_Sync_Times
        '
        Me.BTN_Sync_Times.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Sync_Times.Appearance.Options.UseBackColor = True
        Me.BTN_Sync_Times.ImageOptions.Image = CType(resources.GetObject("BTN_Sync_Times.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Sync_Times.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Sync_Times.Location = New System.Drawing.Point(52, 38)
        Me.BTN_Sync_Times.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Sync_Times.Name = "BTN_Sync_Times"
        Me.BTN_Sync_Times.Size = New System.Drawing.Size(34, 34)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem11.Text = resources.GetString("ToolTipItem13.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem5)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem11)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Sync_Times.SuperTip = SuperToolTip7
        Me.BTN_Sync_Times.TabIndex = 2
        Me.BTN_Sync_Times.TabStop = False
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Layout_Restore.Appearance.Options.UseBackColor = True
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Layout_Restore.Location = New System.Drawing.Point(9, 38)
        Me.BTN_Layout_Restore.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        Me.BTN_Layout_Restore.Size = New System.Drawing.Size(34, 34)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem14.Text")
        SuperToolTip25.Items.Add(ToolTipTitleItem6)
        SuperToolTip25.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip25.Items.Add(ToolTipItem12)
        SuperToolTip25.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip25
        Me.BTN_Layout_Restore.TabIndex = 1
        Me.BTN_Layout_Restore.TabStop = False
        '
        'Grid_List
        '
        Me.Grid_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Location = New System.Drawing.Point(8, 80)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(2526, 858)
        Me.Grid_List.TabIndex = 4
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.GV_List.DetailHeight = 512
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 1200
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.MinWidth = 15
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 105
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl4.Controls.Add(Me.RDG_Typos)
        Me.GroupControl4.Controls.Add(Me.LabelControl11)
        Me.GroupControl4.Controls.Add(Me.LabelControl2)
        Me.GroupControl4.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl4.Location = New System.Drawing.Point(9, 1)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(249, 227)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.TabStop = True
        Me.GroupControl4.Text = "Τύπος Υπηρεσίας"
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Yphresies_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(2559, 1251)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.LargeImage = CType(resources.GetObject("Yphresies_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Yphresies_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προσθήκη Συνδρομητικής Υπηρεσίας"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHK_Mono_Energa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Eidh_ERP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_i00_Tim_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Eidh_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_i00_Tim_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COMBO_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos_Eidous_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Aitiologia_Timologhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDG_Typos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.Memo_Plhrhs_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
