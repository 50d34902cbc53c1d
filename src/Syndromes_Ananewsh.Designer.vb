Partial Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Syndromes_Ananewsh))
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
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GROUP_Stoixeia_Syndromhs = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Programmatismos_Enarkshs = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Katakermatismos = New DevExpress.XtraEditors.CheckEdit()
        Me.Spin_Stoixeia_Tim_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Spin_Stoixeia_Tim_Pwlhshs = New DevExpress.XtraEditors.SpinEdit()
        Me.Memo_Sxolia_Syndromhs = New DevExpress.XtraEditors.MemoEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_Eidos_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_Ypok_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Typos_Periodou = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Programmatismos_Hm_Enarkshs = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_Ypok_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Xronos_Periodou = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Yphresia_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Yphresia_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SPIN_Timh_Pwlhshs = New DevExpress.XtraEditors.SpinEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GROUP_Stoixeia_Ananewshs = New DevExpress.XtraEditors.GroupControl()
        Me.Combo_Timh_Pwlhshs_From = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_Timh_Agoras_From = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Epanafora_Periodou = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Epanafora_Hm_Enarkshs = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pwlhsh_Apo_Synolo = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Agora_Apo_Synolo = New DevExpress.XtraEditors.SimpleButton()
        Me.SPIN_Posothta = New DevExpress.XtraEditors.SpinEdit()
        Me.Memo_Sxolia_Ananewshs = New DevExpress.XtraEditors.MemoEdit()
        Me.Combo_Typos_Ananewshs = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DT_Enarkshs = New DevExpress.XtraEditors.DateEdit()
        Me.COMBO_Typos_Periodou = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SPIN_Xronos_Periodou = New DevExpress.XtraEditors.SpinEdit()
        Me.DT_Lhkshs = New DevExpress.XtraEditors.DateEdit()
        Me.SPIN_Synolo_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Synolo_Pwlhshs = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Timh_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.GROUP_Stoixeia_Ananewshs_Pro = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Typos_Ananewshs_Prev = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Typos_Periodou_Prev = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Posothta_Prev_Epektash = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Posothta_Prev_Ananewsh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Xronos_Periodou_Prev = New DevExpress.XtraEditors.TextEdit()
        Me.Memo_Sxolia_Ananewshs_Pro = New DevExpress.XtraEditors.MemoEdit()
        Me.DT_Enarkshs_Prev = New DevExpress.XtraEditors.DateEdit()
        Me.DT_Lhkshs_Prev = New DevExpress.XtraEditors.DateEdit()
        Me.SPIN_Synolo_Agoras_Prev = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Synolo_Pwlhshs_Prev = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Timh_Agoras_Prev = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Timh_Pwlhshs_Prev = New DevExpress.XtraEditors.SpinEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Layout_Restore = New DevExpress.XtraEditors.SimpleButton()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.RDG_Paraggelia = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.GROUP_Stoixeia_Syndromhs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GROUP_Stoixeia_Syndromhs.SuspendLayout()
        CType(Me.CHK_Programmatismos_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Stoixeia_Tim_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Stoixeia_Tim_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia_Syndromhs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_Ypok_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Typos_Periodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Programmatismos_Hm_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_Ypok_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Xronos_Periodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Yphresia_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Yphresia_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Timh_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GROUP_Stoixeia_Ananewshs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GROUP_Stoixeia_Ananewshs.SuspendLayout()
        CType(Me.Combo_Timh_Pwlhshs_From.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Timh_Agoras_From.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Posothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia_Ananewshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Typos_Ananewshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Enarkshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COMBO_Typos_Periodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Xronos_Periodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Lhkshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Lhkshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Synolo_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Synolo_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GROUP_Stoixeia_Ananewshs_Pro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GROUP_Stoixeia_Ananewshs_Pro.SuspendLayout()
        CType(Me.TXT_Typos_Ananewshs_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Typos_Periodou_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Posothta_Prev_Epektash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Posothta_Prev_Ananewsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Xronos_Periodou_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia_Ananewshs_Pro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Enarkshs_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Enarkshs_Prev.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Lhkshs_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Lhkshs_Prev.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Synolo_Agoras_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Synolo_Pwlhshs_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Timh_Agoras_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Timh_Pwlhshs_Prev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDG_Paraggelia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GROUP_Stoixeia_Syndromhs
        '
        Me.GROUP_Stoixeia_Syndromhs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GROUP_Stoixeia_Syndromhs.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GROUP_Stoixeia_Syndromhs.AppearanceCaption.Options.UseBorderColor = True
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.CHK_Programmatismos_Enarkshs)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.LabelControl1)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.CHK_Katakermatismos)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Spin_Stoixeia_Tim_Agoras)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label26)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label1)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Spin_Stoixeia_Tim_Pwlhshs)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Memo_Sxolia_Syndromhs)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label13)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Eidos_Perigrafh)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Pelaths_Ypok_Perigrafh)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Pelaths_Perigrafh)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Typos_Periodou)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Programmatismos_Hm_Enarkshs)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Pelaths_Ypok_ID)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Pelaths_ID)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Eidos_ID)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Xronos_Periodou)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Yphresia_ID)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.TXT_Yphresia_Perigrafh)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label5)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label3)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label2)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label8)
        Me.GROUP_Stoixeia_Syndromhs.Controls.Add(Me.Label9)
        Me.GROUP_Stoixeia_Syndromhs.Location = New System.Drawing.Point(6, 6)
        Me.GROUP_Stoixeia_Syndromhs.Name = "GROUP_Stoixeia_Syndromhs"
        Me.GROUP_Stoixeia_Syndromhs.Size = New System.Drawing.Size(646, 302)
        Me.GROUP_Stoixeia_Syndromhs.TabIndex = 42
        Me.GROUP_Stoixeia_Syndromhs.Text = "Στοιχεία Συνδρομής"
        Me.GROUP_Stoixeia_Syndromhs.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CHK_Programmatismos_Enarkshs
        '
        Me.CHK_Programmatismos_Enarkshs.Enabled = False
        Me.CHK_Programmatismos_Enarkshs.Location = New System.Drawing.Point(155, 182)
        Me.CHK_Programmatismos_Enarkshs.Name = "CHK_Programmatismos_Enarkshs"
        Me.CHK_Programmatismos_Enarkshs.Properties.Caption = ""
        Me.CHK_Programmatismos_Enarkshs.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Programmatismos_Enarkshs.TabIndex = 18
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Location = New System.Drawing.Point(721, 55)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl1.TabIndex = 17
        Me.LabelControl1.Text = "/"
        '
        'CHK_Katakermatismos
        '
        Me.CHK_Katakermatismos.Enabled = False
        Me.CHK_Katakermatismos.Location = New System.Drawing.Point(155, 156)
        Me.CHK_Katakermatismos.Name = "CHK_Katakermatismos"
        Me.CHK_Katakermatismos.Properties.Caption = ""
        Me.CHK_Katakermatismos.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Katakermatismos.TabIndex = 13
        '
        'Spin_Stoixeia_Tim_Agoras
        '
        Me.Spin_Stoixeia_Tim_Agoras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Spin_Stoixeia_Tim_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Stoixeia_Tim_Agoras.Location = New System.Drawing.Point(155, 104)
        Me.Spin_Stoixeia_Tim_Agoras.Name = "Spin_Stoixeia_Tim_Agoras"
        Me.Spin_Stoixeia_Tim_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Stoixeia_Tim_Agoras.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Stoixeia_Tim_Agoras.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Stoixeia_Tim_Agoras.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Stoixeia_Tim_Agoras.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Stoixeia_Tim_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Stoixeia_Tim_Agoras.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Stoixeia_Tim_Agoras.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Stoixeia_Tim_Agoras.Properties.ReadOnly = True
        Me.Spin_Stoixeia_Tim_Agoras.Size = New System.Drawing.Size(486, 20)
        Me.Spin_Stoixeia_Tim_Agoras.TabIndex = 5
        Me.Spin_Stoixeia_Tim_Agoras.TabStop = False
        '
        'Label26
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label26, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(5, 185)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(141, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Προγραμματισμός Έναρξης:"
        '
        'Label1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Πώληση με Κατακερματισμό:"
        '
        'Spin_Stoixeia_Tim_Pwlhshs
        '
        Me.Spin_Stoixeia_Tim_Pwlhshs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Spin_Stoixeia_Tim_Pwlhshs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Stoixeia_Tim_Pwlhshs.Location = New System.Drawing.Point(155, 130)
        Me.Spin_Stoixeia_Tim_Pwlhshs.Name = "Spin_Stoixeia_Tim_Pwlhshs"
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Stoixeia_Tim_Pwlhshs.Properties.ReadOnly = True
        Me.Spin_Stoixeia_Tim_Pwlhshs.Size = New System.Drawing.Size(486, 20)
        Me.Spin_Stoixeia_Tim_Pwlhshs.TabIndex = 7
        Me.Spin_Stoixeia_Tim_Pwlhshs.TabStop = False
        '
        'Memo_Sxolia_Syndromhs
        '
        Me.Memo_Sxolia_Syndromhs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Memo_Sxolia_Syndromhs.Location = New System.Drawing.Point(54, 235)
        Me.Memo_Sxolia_Syndromhs.Name = "Memo_Sxolia_Syndromhs"
        Me.Memo_Sxolia_Syndromhs.Properties.MaxLength = 1000
        Me.Memo_Sxolia_Syndromhs.Properties.ReadOnly = True
        Me.Memo_Sxolia_Syndromhs.Size = New System.Drawing.Size(587, 62)
        Me.Memo_Sxolia_Syndromhs.TabIndex = 12
        Me.Memo_Sxolia_Syndromhs.TabStop = False
        '
        'Label13
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label13, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Υπηρεσία / Περιοδικότητα:"
        '
        'TXT_Eidos_Perigrafh
        '
        Me.TXT_Eidos_Perigrafh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Eidos_Perigrafh.EditValue = ""
        Me.TXT_Eidos_Perigrafh.Location = New System.Drawing.Point(247, 156)
        Me.TXT_Eidos_Perigrafh.Name = "TXT_Eidos_Perigrafh"
        Me.TXT_Eidos_Perigrafh.Properties.NullText = "Νέος..."
        Me.TXT_Eidos_Perigrafh.Properties.ReadOnly = True
        Me.TXT_Eidos_Perigrafh.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Eidos_Perigrafh.TabIndex = 1
        Me.TXT_Eidos_Perigrafh.TabStop = False
        '
        'TXT_Pelaths_Ypok_Perigrafh
        '
        Me.TXT_Pelaths_Ypok_Perigrafh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Pelaths_Ypok_Perigrafh.EditValue = ""
        Me.TXT_Pelaths_Ypok_Perigrafh.Location = New System.Drawing.Point(247, 52)
        Me.TXT_Pelaths_Ypok_Perigrafh.Name = "TXT_Pelaths_Ypok_Perigrafh"
        Me.TXT_Pelaths_Ypok_Perigrafh.Properties.NullText = "Νέος..."
        Me.TXT_Pelaths_Ypok_Perigrafh.Properties.ReadOnly = True
        Me.TXT_Pelaths_Ypok_Perigrafh.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Pelaths_Ypok_Perigrafh.TabIndex = 1
        Me.TXT_Pelaths_Ypok_Perigrafh.TabStop = False
        '
        'TXT_Pelaths_Perigrafh
        '
        Me.TXT_Pelaths_Perigrafh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Pelaths_Perigrafh.EditValue = ""
        Me.TXT_Pelaths_Perigrafh.Location = New System.Drawing.Point(247, 26)
        Me.TXT_Pelaths_Perigrafh.Name = "TXT_Pelaths_Perigrafh"
        Me.TXT_Pelaths_Perigrafh.Properties.NullText = "Νέος..."
        Me.TXT_Pelaths_Perigrafh.Properties.ReadOnly = True
        Me.TXT_Pelaths_Perigrafh.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Pelaths_Perigrafh.TabIndex = 1
        Me.TXT_Pelaths_Perigrafh.TabStop = False
        '
        'TXT_Typos_Periodou
        '
        Me.TXT_Typos_Periodou.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Typos_Periodou.EditValue = ""
        Me.TXT_Typos_Periodou.Location = New System.Drawing.Point(775, 52)
        Me.TXT_Typos_Periodou.Name = "TXT_Typos_Periodou"
        Me.TXT_Typos_Periodou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Typos_Periodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Typos_Periodou.Properties.NullText = "Νέος..."
        Me.TXT_Typos_Periodou.Properties.ReadOnly = True
        Me.TXT_Typos_Periodou.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Typos_Periodou.TabIndex = 1
        Me.TXT_Typos_Periodou.TabStop = False
        '
        'TXT_Programmatismos_Hm_Enarkshs
        '
        Me.TXT_Programmatismos_Hm_Enarkshs.EditValue = ""
        Me.TXT_Programmatismos_Hm_Enarkshs.Location = New System.Drawing.Point(177, 182)
        Me.TXT_Programmatismos_Hm_Enarkshs.Name = "TXT_Programmatismos_Hm_Enarkshs"
        Me.TXT_Programmatismos_Hm_Enarkshs.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Programmatismos_Hm_Enarkshs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Programmatismos_Hm_Enarkshs.Properties.NullText = "Νέος..."
        Me.TXT_Programmatismos_Hm_Enarkshs.Properties.ReadOnly = True
        Me.TXT_Programmatismos_Hm_Enarkshs.Size = New System.Drawing.Size(64, 20)
        Me.TXT_Programmatismos_Hm_Enarkshs.TabIndex = 1
        Me.TXT_Programmatismos_Hm_Enarkshs.TabStop = False
        '
        'TXT_Pelaths_Ypok_ID
        '
        Me.TXT_Pelaths_Ypok_ID.EditValue = ""
        Me.TXT_Pelaths_Ypok_ID.Location = New System.Drawing.Point(155, 52)
        Me.TXT_Pelaths_Ypok_ID.Name = "TXT_Pelaths_Ypok_ID"
        Me.TXT_Pelaths_Ypok_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pelaths_Ypok_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pelaths_Ypok_ID.Properties.NullText = "Νέος..."
        Me.TXT_Pelaths_Ypok_ID.Properties.ReadOnly = True
        Me.TXT_Pelaths_Ypok_ID.Size = New System.Drawing.Size(86, 20)
        Me.TXT_Pelaths_Ypok_ID.TabIndex = 1
        Me.TXT_Pelaths_Ypok_ID.TabStop = False
        '
        'TXT_Pelaths_ID
        '
        Me.TXT_Pelaths_ID.EditValue = ""
        Me.TXT_Pelaths_ID.Location = New System.Drawing.Point(155, 26)
        Me.TXT_Pelaths_ID.Name = "TXT_Pelaths_ID"
        Me.TXT_Pelaths_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pelaths_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pelaths_ID.Properties.NullText = "Νέος..."
        Me.TXT_Pelaths_ID.Properties.ReadOnly = True
        Me.TXT_Pelaths_ID.Size = New System.Drawing.Size(86, 20)
        Me.TXT_Pelaths_ID.TabIndex = 1
        Me.TXT_Pelaths_ID.TabStop = False
        '
        'TXT_Eidos_ID
        '
        Me.TXT_Eidos_ID.EditValue = ""
        Me.TXT_Eidos_ID.Location = New System.Drawing.Point(177, 156)
        Me.TXT_Eidos_ID.Name = "TXT_Eidos_ID"
        Me.TXT_Eidos_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_ID.Properties.NullText = "Νέος..."
        Me.TXT_Eidos_ID.Properties.ReadOnly = True
        Me.TXT_Eidos_ID.Size = New System.Drawing.Size(64, 20)
        Me.TXT_Eidos_ID.TabIndex = 1
        Me.TXT_Eidos_ID.TabStop = False
        '
        'TXT_Xronos_Periodou
        '
        Me.TXT_Xronos_Periodou.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Xronos_Periodou.EditValue = ""
        Me.TXT_Xronos_Periodou.Location = New System.Drawing.Point(731, 52)
        Me.TXT_Xronos_Periodou.Name = "TXT_Xronos_Periodou"
        Me.TXT_Xronos_Periodou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Xronos_Periodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Xronos_Periodou.Properties.NullText = "Νέος..."
        Me.TXT_Xronos_Periodou.Properties.ReadOnly = True
        Me.TXT_Xronos_Periodou.Size = New System.Drawing.Size(37, 20)
        Me.TXT_Xronos_Periodou.TabIndex = 1
        Me.TXT_Xronos_Periodou.TabStop = False
        '
        'TXT_Yphresia_ID
        '
        Me.TXT_Yphresia_ID.EditValue = ""
        Me.TXT_Yphresia_ID.Location = New System.Drawing.Point(155, 78)
        Me.TXT_Yphresia_ID.Name = "TXT_Yphresia_ID"
        Me.TXT_Yphresia_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Yphresia_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Yphresia_ID.Properties.NullText = "Νέος..."
        Me.TXT_Yphresia_ID.Properties.ReadOnly = True
        Me.TXT_Yphresia_ID.Size = New System.Drawing.Size(86, 20)
        Me.TXT_Yphresia_ID.TabIndex = 1
        Me.TXT_Yphresia_ID.TabStop = False
        '
        'TXT_Yphresia_Perigrafh
        '
        Me.TXT_Yphresia_Perigrafh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Yphresia_Perigrafh.EditValue = ""
        Me.TXT_Yphresia_Perigrafh.Location = New System.Drawing.Point(247, 78)
        Me.TXT_Yphresia_Perigrafh.Name = "TXT_Yphresia_Perigrafh"
        Me.TXT_Yphresia_Perigrafh.Properties.NullText = "Νέος..."
        Me.TXT_Yphresia_Perigrafh.Properties.ReadOnly = True
        Me.TXT_Yphresia_Perigrafh.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Yphresia_Perigrafh.TabIndex = 1
        Me.TXT_Yphresia_Perigrafh.TabStop = False
        '
        'Label5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(5, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Υποκατάστημα Πελάτη:"
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Πελάτης:"
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Τιμή Πώλησης:"
        '
        'Label8
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label8, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Τιμή Αγοράς:"
        '
        'Label9
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label9, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(5, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Σχόλια:"
        '
        'DefaultToolTipController1
        '
        '
        '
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
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(5, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Ποσότητα:"
        '
        'Label12
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label12, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(5, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Περίοδος:"
        '
        'Label10
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label10, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(5, 211)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Σύνολο Πώλησης:"
        '
        'Label18
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label18, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(5, 236)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Σχόλια:"
        '
        'Label15
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label15, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(5, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Τιμή Πώλησης:"
        '
        'Label7
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label7, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Σύνολο Αγοράς:"
        '
        'Label14
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label14, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(5, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Τιμή Αγοράς:"
        '
        'Label16
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label16, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(5, 81)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Ημ. Έναρξης / Λήξης:"
        '
        'Label11
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label11, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(5, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Τύπος:"
        '
        'Label19
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label19, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(5, 211)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Σύνολο Πώλησης:"
        '
        'Label20
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label20, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(5, 236)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Σχόλια:"
        '
        'Label21
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label21, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(5, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Τιμή Πώλησης:"
        '
        'Label22
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label22, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(5, 185)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Σύνολο Αγοράς:"
        '
        'Label23
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label23, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(5, 107)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Τιμή Αγοράς:"
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(5, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Ποσότητα:"
        '
        'Label24
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label24, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(5, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Περίοδος:"
        '
        'Label25
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label25, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(5, 81)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(112, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Ημ. Έναρξης / Λήξης:"
        '
        'Label27
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label27, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(5, 29)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Τύπος:"
        '
        'SPIN_Timh_Pwlhshs
        '
        Me.SPIN_Timh_Pwlhshs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Timh_Pwlhshs.Location = New System.Drawing.Point(252, 130)
        Me.SPIN_Timh_Pwlhshs.Name = "SPIN_Timh_Pwlhshs"
        Me.SPIN_Timh_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Timh_Pwlhshs.Properties.DisplayFormat.FormatString = "c4"
        Me.SPIN_Timh_Pwlhshs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Pwlhshs.Properties.EditFormat.FormatString = "c4"
        Me.SPIN_Timh_Pwlhshs.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Pwlhshs.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Timh_Pwlhshs.Properties.MaskSettings.Set("mask", "c4")
        Me.SPIN_Timh_Pwlhshs.Properties.MaxValue = New Decimal(New Integer() {999999999, 0, 0, 262144})
        Me.SPIN_Timh_Pwlhshs.Properties.ReadOnly = True
        Me.SPIN_Timh_Pwlhshs.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Timh_Pwlhshs.TabIndex = 9
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.SimpleButton1)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 715)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1375, 34)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(1225, 5)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(145, 24)
        Me.SimpleButton1.TabIndex = 25
        Me.SimpleButton1.Text = "Έξοδος"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(1415, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 1
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GROUP_Stoixeia_Ananewshs
        '
        Me.GROUP_Stoixeia_Ananewshs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GROUP_Stoixeia_Ananewshs.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GROUP_Stoixeia_Ananewshs.AppearanceCaption.Options.UseBorderColor = True
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Combo_Timh_Pwlhshs_From)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Combo_Timh_Agoras_From)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl8)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl7)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl6)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl5)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl4)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.LabelControl15)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.BTN_Epanafora_Periodou)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.BTN_Epanafora_Hm_Enarkshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.BTN_Pwlhsh_Apo_Synolo)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.BTN_Agora_Apo_Synolo)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Posothta)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Memo_Sxolia_Ananewshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Combo_Typos_Ananewshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label4)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label12)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.DT_Enarkshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.COMBO_Typos_Periodou)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Xronos_Periodou)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.DT_Lhkshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label10)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label18)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label15)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label7)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label14)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label16)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.Label11)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Synolo_Agoras)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Synolo_Pwlhshs)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Timh_Agoras)
        Me.GROUP_Stoixeia_Ananewshs.Controls.Add(Me.SPIN_Timh_Pwlhshs)
        Me.GROUP_Stoixeia_Ananewshs.Location = New System.Drawing.Point(998, 6)
        Me.GROUP_Stoixeia_Ananewshs.Name = "GROUP_Stoixeia_Ananewshs"
        Me.GROUP_Stoixeia_Ananewshs.Size = New System.Drawing.Size(383, 302)
        Me.GROUP_Stoixeia_Ananewshs.TabIndex = 1
        Me.GROUP_Stoixeia_Ananewshs.TabStop = True
        Me.GROUP_Stoixeia_Ananewshs.Text = "Στοιχεία Ανανέωσης"
        Me.GROUP_Stoixeia_Ananewshs.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Combo_Timh_Pwlhshs_From
        '
        Me.Combo_Timh_Pwlhshs_From.EditValue = "Από Συνδρομή"
        Me.Combo_Timh_Pwlhshs_From.Location = New System.Drawing.Point(146, 130)
        Me.Combo_Timh_Pwlhshs_From.Name = "Combo_Timh_Pwlhshs_From"
        Me.Combo_Timh_Pwlhshs_From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Timh_Pwlhshs_From.Properties.Items.AddRange(New Object() {"Από Συνδρομή", "Από Ανανέωση", "Ελεύθερη"})
        Me.Combo_Timh_Pwlhshs_From.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Timh_Pwlhshs_From.Size = New System.Drawing.Size(100, 20)
        Me.Combo_Timh_Pwlhshs_From.TabIndex = 8
        '
        'Combo_Timh_Agoras_From
        '
        Me.Combo_Timh_Agoras_From.EditValue = "Από Συνδρομή"
        Me.Combo_Timh_Agoras_From.Location = New System.Drawing.Point(146, 104)
        Me.Combo_Timh_Agoras_From.Name = "Combo_Timh_Agoras_From"
        Me.Combo_Timh_Agoras_From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Timh_Agoras_From.Properties.Items.AddRange(New Object() {"Από Συνδρομή", "Από Ανανέωση", "Ελεύθερη"})
        Me.Combo_Timh_Agoras_From.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Timh_Agoras_From.Size = New System.Drawing.Size(100, 20)
        Me.Combo_Timh_Agoras_From.TabIndex = 6
        '
        'LabelControl8
        '
        Me.LabelControl8.ImageOptions.Image = CType(resources.GetObject("LabelControl8.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl8.Location = New System.Drawing.Point(358, 158)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.LabelControl8.SuperTip = SuperToolTip1
        Me.LabelControl8.TabIndex = 1000
        '
        'LabelControl7
        '
        Me.LabelControl7.ImageOptions.Image = CType(resources.GetObject("LabelControl7.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl7.Location = New System.Drawing.Point(358, 132)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.LabelControl7.SuperTip = SuperToolTip2
        Me.LabelControl7.TabIndex = 1000
        '
        'LabelControl6
        '
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject("LabelControl6.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl6.Location = New System.Drawing.Point(358, 106)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.LabelControl6.SuperTip = SuperToolTip3
        Me.LabelControl6.TabIndex = 1000
        '
        'LabelControl5
        '
        Me.LabelControl5.ImageOptions.Image = CType(resources.GetObject("LabelControl5.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl5.Location = New System.Drawing.Point(358, 80)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.LabelControl5.SuperTip = SuperToolTip4
        Me.LabelControl5.TabIndex = 1000
        '
        'LabelControl4
        '
        Me.LabelControl4.ImageOptions.Image = CType(resources.GetObject("LabelControl4.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl4.Location = New System.Drawing.Point(358, 54)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.LabelControl4.SuperTip = SuperToolTip5
        Me.LabelControl4.TabIndex = 1000
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(358, 28)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.LabelControl15.SuperTip = SuperToolTip6
        Me.LabelControl15.TabIndex = 1000
        '
        'BTN_Epanafora_Periodou
        '
        Me.BTN_Epanafora_Periodou.ImageOptions.Image = CType(resources.GetObject("BTN_Epanafora_Periodou.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Epanafora_Periodou.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Epanafora_Periodou.Location = New System.Drawing.Point(118, 52)
        Me.BTN_Epanafora_Periodou.Name = "BTN_Epanafora_Periodou"
        Me.BTN_Epanafora_Periodou.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Epanafora_Periodou.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Epanafora_Periodou.Size = New System.Drawing.Size(22, 20)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Επαναφορά Περιόδου.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Επαναφέρει τι" & _
    "ς τιμές σύμφωνα με ότι ορίζει η [Υπηρεσία] της [Συνδρομής].</color>"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Epanafora_Periodou.SuperTip = SuperToolTip7
        Me.BTN_Epanafora_Periodou.TabIndex = 14
        Me.BTN_Epanafora_Periodou.TabStop = False
        Me.BTN_Epanafora_Periodou.ToolTip = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.BTN_Epanafora_Periodou.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Epanafora_Periodou.ToolTipTitle = "Ορισμός Περιόδου με Ημερομηνία Λήξης"
        '
        'BTN_Epanafora_Hm_Enarkshs
        '
        Me.BTN_Epanafora_Hm_Enarkshs.ImageOptions.Image = CType(resources.GetObject("BTN_Epanafora_Hm_Enarkshs.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Epanafora_Hm_Enarkshs.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Epanafora_Hm_Enarkshs.Location = New System.Drawing.Point(118, 78)
        Me.BTN_Epanafora_Hm_Enarkshs.Name = "BTN_Epanafora_Hm_Enarkshs"
        Me.BTN_Epanafora_Hm_Enarkshs.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Epanafora_Hm_Enarkshs.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Epanafora_Hm_Enarkshs.Size = New System.Drawing.Size(22, 20)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.BTN_Epanafora_Hm_Enarkshs.SuperTip = SuperToolTip8
        Me.BTN_Epanafora_Hm_Enarkshs.TabIndex = 14
        Me.BTN_Epanafora_Hm_Enarkshs.TabStop = False
        Me.BTN_Epanafora_Hm_Enarkshs.ToolTip = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.BTN_Epanafora_Hm_Enarkshs.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Epanafora_Hm_Enarkshs.ToolTipTitle = "Ορισμός Περιόδου με Ημερομηνία Λήξης"
        '
        'BTN_Pwlhsh_Apo_Synolo
        '
        Me.BTN_Pwlhsh_Apo_Synolo.ImageOptions.Image = CType(resources.GetObject("BTN_Pwlhsh_Apo_Synolo.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pwlhsh_Apo_Synolo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Pwlhsh_Apo_Synolo.Location = New System.Drawing.Point(118, 208)
        Me.BTN_Pwlhsh_Apo_Synolo.Name = "BTN_Pwlhsh_Apo_Synolo"
        Me.BTN_Pwlhsh_Apo_Synolo.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pwlhsh_Apo_Synolo.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Pwlhsh_Apo_Synolo.Size = New System.Drawing.Size(22, 20)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.BTN_Pwlhsh_Apo_Synolo.SuperTip = SuperToolTip9
        Me.BTN_Pwlhsh_Apo_Synolo.TabIndex = 13
        Me.BTN_Pwlhsh_Apo_Synolo.TabStop = False
        Me.BTN_Pwlhsh_Apo_Synolo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Pwlhsh_Apo_Synolo.ToolTipTitle = "Υπολογισμός Τιμής Πώλησης"
        '
        'BTN_Agora_Apo_Synolo
        '
        Me.BTN_Agora_Apo_Synolo.ImageOptions.Image = CType(resources.GetObject("BTN_Agora_Apo_Synolo.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Agora_Apo_Synolo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Agora_Apo_Synolo.Location = New System.Drawing.Point(118, 182)
        Me.BTN_Agora_Apo_Synolo.Name = "BTN_Agora_Apo_Synolo"
        Me.BTN_Agora_Apo_Synolo.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Agora_Apo_Synolo.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Agora_Apo_Synolo.Size = New System.Drawing.Size(22, 20)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.BTN_Agora_Apo_Synolo.SuperTip = SuperToolTip10
        Me.BTN_Agora_Apo_Synolo.TabIndex = 13
        Me.BTN_Agora_Apo_Synolo.TabStop = False
        Me.BTN_Agora_Apo_Synolo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Agora_Apo_Synolo.ToolTipTitle = "Υπολογισμός Τιμής Αγοράς"
        '
        'SPIN_Posothta
        '
        Me.SPIN_Posothta.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SPIN_Posothta.Location = New System.Drawing.Point(146, 156)
        Me.SPIN_Posothta.Name = "SPIN_Posothta"
        Me.SPIN_Posothta.Properties.Appearance.Options.UseTextOptions = True
        Me.SPIN_Posothta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SPIN_Posothta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Posothta.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Posothta.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Posothta.Properties.MaskSettings.Set("hideInsignificantZeros", True)
        Me.SPIN_Posothta.Properties.MaskSettings.Set("mask", "f0")
        Me.SPIN_Posothta.Properties.MaxValue = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SPIN_Posothta.Properties.MinValue = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.SPIN_Posothta.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Posothta.Size = New System.Drawing.Size(206, 20)
        Me.SPIN_Posothta.TabIndex = 10
        '
        'Memo_Sxolia_Ananewshs
        '
        Me.Memo_Sxolia_Ananewshs.Location = New System.Drawing.Point(54, 234)
        Me.Memo_Sxolia_Ananewshs.Name = "Memo_Sxolia_Ananewshs"
        Me.Memo_Sxolia_Ananewshs.Properties.MaxLength = 1000
        Me.Memo_Sxolia_Ananewshs.Size = New System.Drawing.Size(298, 63)
        Me.Memo_Sxolia_Ananewshs.TabIndex = 13
        '
        'Combo_Typos_Ananewshs
        '
        Me.Combo_Typos_Ananewshs.Location = New System.Drawing.Point(146, 26)
        Me.Combo_Typos_Ananewshs.Name = "Combo_Typos_Ananewshs"
        Me.Combo_Typos_Ananewshs.Properties.Appearance.Options.UseTextOptions = True
        Me.Combo_Typos_Ananewshs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Combo_Typos_Ananewshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Typos_Ananewshs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Typos_Ananewshs.Size = New System.Drawing.Size(206, 20)
        Me.Combo_Typos_Ananewshs.TabIndex = 1
        '
        'DT_Enarkshs
        '
        Me.DT_Enarkshs.EditValue = Nothing
        Me.DT_Enarkshs.Location = New System.Drawing.Point(146, 78)
        Me.DT_Enarkshs.Name = "DT_Enarkshs"
        Me.DT_Enarkshs.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Enarkshs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Enarkshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Enarkshs.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Enarkshs.Properties.EditValueChangedDelay = 1000
        Me.DT_Enarkshs.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.DT_Enarkshs.Size = New System.Drawing.Size(100, 20)
        Me.DT_Enarkshs.TabIndex = 4
        '
        'COMBO_Typos_Periodou
        '
        Me.COMBO_Typos_Periodou.Location = New System.Drawing.Point(252, 52)
        Me.COMBO_Typos_Periodou.Name = "COMBO_Typos_Periodou"
        Me.COMBO_Typos_Periodou.Properties.Appearance.Options.UseTextOptions = True
        Me.COMBO_Typos_Periodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.COMBO_Typos_Periodou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.COMBO_Typos_Periodou.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.COMBO_Typos_Periodou.Size = New System.Drawing.Size(100, 20)
        Me.COMBO_Typos_Periodou.TabIndex = 3
        '
        'SPIN_Xronos_Periodou
        '
        Me.SPIN_Xronos_Periodou.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SPIN_Xronos_Periodou.Location = New System.Drawing.Point(146, 52)
        Me.SPIN_Xronos_Periodou.Name = "SPIN_Xronos_Periodou"
        Me.SPIN_Xronos_Periodou.Properties.Appearance.Options.UseTextOptions = True
        Me.SPIN_Xronos_Periodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SPIN_Xronos_Periodou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Xronos_Periodou.Properties.MaskSettings.Set("mask", "f0")
        Me.SPIN_Xronos_Periodou.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.SPIN_Xronos_Periodou.Properties.MaskSettings.Set("hideInsignificantZeros", True)
        Me.SPIN_Xronos_Periodou.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Xronos_Periodou.Properties.MaxValue = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.SPIN_Xronos_Periodou.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SPIN_Xronos_Periodou.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Xronos_Periodou.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Xronos_Periodou.TabIndex = 2
        '
        'DT_Lhkshs
        '
        Me.DT_Lhkshs.EditValue = Nothing
        Me.DT_Lhkshs.Location = New System.Drawing.Point(252, 78)
        Me.DT_Lhkshs.Name = "DT_Lhkshs"
        Me.DT_Lhkshs.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Lhkshs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Lhkshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Lhkshs.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Lhkshs.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.DT_Lhkshs.Properties.ReadOnly = True
        Me.DT_Lhkshs.Size = New System.Drawing.Size(100, 20)
        Me.DT_Lhkshs.TabIndex = 5
        '
        'SPIN_Synolo_Agoras
        '
        Me.SPIN_Synolo_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Synolo_Agoras.Location = New System.Drawing.Point(146, 182)
        Me.SPIN_Synolo_Agoras.Name = "SPIN_Synolo_Agoras"
        Me.SPIN_Synolo_Agoras.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.SPIN_Synolo_Agoras.Properties.Appearance.Options.UseFont = True
        Me.SPIN_Synolo_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Synolo_Agoras.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_Synolo_Agoras.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Agoras.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Synolo_Agoras.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Synolo_Agoras.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Synolo_Agoras.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Synolo_Agoras.Properties.ReadOnly = True
        Me.SPIN_Synolo_Agoras.Size = New System.Drawing.Size(206, 20)
        Me.SPIN_Synolo_Agoras.TabIndex = 11
        Me.SPIN_Synolo_Agoras.TabStop = False
        '
        'SPIN_Synolo_Pwlhshs
        '
        Me.SPIN_Synolo_Pwlhshs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Synolo_Pwlhshs.Location = New System.Drawing.Point(146, 208)
        Me.SPIN_Synolo_Pwlhshs.Name = "SPIN_Synolo_Pwlhshs"
        Me.SPIN_Synolo_Pwlhshs.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.SPIN_Synolo_Pwlhshs.Properties.Appearance.Options.UseFont = True
        Me.SPIN_Synolo_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Synolo_Pwlhshs.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_Synolo_Pwlhshs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Pwlhshs.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Synolo_Pwlhshs.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Pwlhshs.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Synolo_Pwlhshs.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Synolo_Pwlhshs.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Synolo_Pwlhshs.Properties.ReadOnly = True
        Me.SPIN_Synolo_Pwlhshs.Size = New System.Drawing.Size(206, 20)
        Me.SPIN_Synolo_Pwlhshs.TabIndex = 12
        Me.SPIN_Synolo_Pwlhshs.TabStop = False
        '
        'SPIN_Timh_Agoras
        '
        Me.SPIN_Timh_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Timh_Agoras.Location = New System.Drawing.Point(252, 104)
        Me.SPIN_Timh_Agoras.Name = "SPIN_Timh_Agoras"
        Me.SPIN_Timh_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Timh_Agoras.Properties.DisplayFormat.FormatString = "c4"
        Me.SPIN_Timh_Agoras.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Agoras.Properties.EditFormat.FormatString = "c4"
        Me.SPIN_Timh_Agoras.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("mask", "c4")
        Me.SPIN_Timh_Agoras.Properties.MaxValue = New Decimal(New Integer() {999999999, 0, 0, 262144})
        Me.SPIN_Timh_Agoras.Properties.ReadOnly = True
        Me.SPIN_Timh_Agoras.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Timh_Agoras.TabIndex = 7
        '
        'GROUP_Stoixeia_Ananewshs_Pro
        '
        Me.GROUP_Stoixeia_Ananewshs_Pro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GROUP_Stoixeia_Ananewshs_Pro.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GROUP_Stoixeia_Ananewshs_Pro.AppearanceCaption.Options.UseBorderColor = True
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.TXT_Typos_Ananewshs_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.TXT_Typos_Periodou_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.TXT_Posothta_Prev_Epektash)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.TXT_Posothta_Prev_Ananewsh)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.TXT_Xronos_Periodou_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Memo_Sxolia_Ananewshs_Pro)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.DT_Enarkshs_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.DT_Lhkshs_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label19)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label20)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label21)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label22)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label23)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label6)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label24)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label25)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.Label27)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.SPIN_Synolo_Agoras_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.SPIN_Synolo_Pwlhshs_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.SPIN_Timh_Agoras_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Controls.Add(Me.SPIN_Timh_Pwlhshs_Prev)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Location = New System.Drawing.Point(658, 6)
        Me.GROUP_Stoixeia_Ananewshs_Pro.Name = "GROUP_Stoixeia_Ananewshs_Pro"
        Me.GROUP_Stoixeia_Ananewshs_Pro.Size = New System.Drawing.Size(334, 302)
        Me.GROUP_Stoixeia_Ananewshs_Pro.TabIndex = 47
        Me.GROUP_Stoixeia_Ananewshs_Pro.Text = "Στοιχεία Τελευταίας Ανανέωσης"
        Me.GROUP_Stoixeia_Ananewshs_Pro.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'TXT_Typos_Ananewshs_Prev
        '
        Me.TXT_Typos_Ananewshs_Prev.Location = New System.Drawing.Point(122, 26)
        Me.TXT_Typos_Ananewshs_Prev.Name = "TXT_Typos_Ananewshs_Prev"
        Me.TXT_Typos_Ananewshs_Prev.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Typos_Ananewshs_Prev.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Typos_Ananewshs_Prev.Properties.ReadOnly = True
        Me.TXT_Typos_Ananewshs_Prev.Size = New System.Drawing.Size(206, 20)
        Me.TXT_Typos_Ananewshs_Prev.TabIndex = 16
        '
        'TXT_Typos_Periodou_Prev
        '
        Me.TXT_Typos_Periodou_Prev.Location = New System.Drawing.Point(228, 52)
        Me.TXT_Typos_Periodou_Prev.Name = "TXT_Typos_Periodou_Prev"
        Me.TXT_Typos_Periodou_Prev.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Typos_Periodou_Prev.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Typos_Periodou_Prev.Properties.ReadOnly = True
        Me.TXT_Typos_Periodou_Prev.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Typos_Periodou_Prev.TabIndex = 15
        '
        'TXT_Posothta_Prev_Epektash
        '
        Me.TXT_Posothta_Prev_Epektash.EditValue = "0 Από Επέκταση"
        Me.TXT_Posothta_Prev_Epektash.Location = New System.Drawing.Point(122, 157)
        Me.TXT_Posothta_Prev_Epektash.Name = "TXT_Posothta_Prev_Epektash"
        Me.TXT_Posothta_Prev_Epektash.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Posothta_Prev_Epektash.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Posothta_Prev_Epektash.Properties.ReadOnly = True
        Me.TXT_Posothta_Prev_Epektash.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Posothta_Prev_Epektash.TabIndex = 14
        '
        'TXT_Posothta_Prev_Ananewsh
        '
        Me.TXT_Posothta_Prev_Ananewsh.EditValue = "0 Από Ανανέωση"
        Me.TXT_Posothta_Prev_Ananewsh.Location = New System.Drawing.Point(228, 156)
        Me.TXT_Posothta_Prev_Ananewsh.Name = "TXT_Posothta_Prev_Ananewsh"
        Me.TXT_Posothta_Prev_Ananewsh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Posothta_Prev_Ananewsh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Posothta_Prev_Ananewsh.Properties.ReadOnly = True
        Me.TXT_Posothta_Prev_Ananewsh.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Posothta_Prev_Ananewsh.TabIndex = 14
        '
        'TXT_Xronos_Periodou_Prev
        '
        Me.TXT_Xronos_Periodou_Prev.Location = New System.Drawing.Point(122, 52)
        Me.TXT_Xronos_Periodou_Prev.Name = "TXT_Xronos_Periodou_Prev"
        Me.TXT_Xronos_Periodou_Prev.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Xronos_Periodou_Prev.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Xronos_Periodou_Prev.Properties.ReadOnly = True
        Me.TXT_Xronos_Periodou_Prev.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Xronos_Periodou_Prev.TabIndex = 14
        '
        'Memo_Sxolia_Ananewshs_Pro
        '
        Me.Memo_Sxolia_Ananewshs_Pro.Location = New System.Drawing.Point(54, 235)
        Me.Memo_Sxolia_Ananewshs_Pro.Name = "Memo_Sxolia_Ananewshs_Pro"
        Me.Memo_Sxolia_Ananewshs_Pro.Properties.MaxLength = 1000
        Me.Memo_Sxolia_Ananewshs_Pro.Properties.ReadOnly = True
        Me.Memo_Sxolia_Ananewshs_Pro.Size = New System.Drawing.Size(274, 62)
        Me.Memo_Sxolia_Ananewshs_Pro.TabIndex = 12
        Me.Memo_Sxolia_Ananewshs_Pro.TabStop = False
        '
        'DT_Enarkshs_Prev
        '
        Me.DT_Enarkshs_Prev.EditValue = Nothing
        Me.DT_Enarkshs_Prev.Location = New System.Drawing.Point(122, 78)
        Me.DT_Enarkshs_Prev.Name = "DT_Enarkshs_Prev"
        Me.DT_Enarkshs_Prev.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Enarkshs_Prev.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Enarkshs_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Enarkshs_Prev.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Enarkshs_Prev.Properties.ReadOnly = True
        Me.DT_Enarkshs_Prev.Size = New System.Drawing.Size(100, 20)
        Me.DT_Enarkshs_Prev.TabIndex = 2
        '
        'DT_Lhkshs_Prev
        '
        Me.DT_Lhkshs_Prev.EditValue = Nothing
        Me.DT_Lhkshs_Prev.Location = New System.Drawing.Point(228, 78)
        Me.DT_Lhkshs_Prev.Name = "DT_Lhkshs_Prev"
        Me.DT_Lhkshs_Prev.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Lhkshs_Prev.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Lhkshs_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Lhkshs_Prev.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Lhkshs_Prev.Properties.ReadOnly = True
        Me.DT_Lhkshs_Prev.Size = New System.Drawing.Size(100, 20)
        Me.DT_Lhkshs_Prev.TabIndex = 6
        Me.DT_Lhkshs_Prev.TabStop = False
        '
        'SPIN_Synolo_Agoras_Prev
        '
        Me.SPIN_Synolo_Agoras_Prev.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Synolo_Agoras_Prev.Location = New System.Drawing.Point(228, 182)
        Me.SPIN_Synolo_Agoras_Prev.Name = "SPIN_Synolo_Agoras_Prev"
        Me.SPIN_Synolo_Agoras_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Synolo_Agoras_Prev.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_Synolo_Agoras_Prev.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Agoras_Prev.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Synolo_Agoras_Prev.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Agoras_Prev.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Synolo_Agoras_Prev.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Synolo_Agoras_Prev.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Synolo_Agoras_Prev.Properties.ReadOnly = True
        Me.SPIN_Synolo_Agoras_Prev.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Synolo_Agoras_Prev.TabIndex = 10
        Me.SPIN_Synolo_Agoras_Prev.TabStop = False
        '
        'SPIN_Synolo_Pwlhshs_Prev
        '
        Me.SPIN_Synolo_Pwlhshs_Prev.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Synolo_Pwlhshs_Prev.Location = New System.Drawing.Point(228, 208)
        Me.SPIN_Synolo_Pwlhshs_Prev.Name = "SPIN_Synolo_Pwlhshs_Prev"
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Synolo_Pwlhshs_Prev.Properties.ReadOnly = True
        Me.SPIN_Synolo_Pwlhshs_Prev.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Synolo_Pwlhshs_Prev.TabIndex = 11
        Me.SPIN_Synolo_Pwlhshs_Prev.TabStop = False
        '
        'SPIN_Timh_Agoras_Prev
        '
        Me.SPIN_Timh_Agoras_Prev.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Timh_Agoras_Prev.Location = New System.Drawing.Point(228, 104)
        Me.SPIN_Timh_Agoras_Prev.Name = "SPIN_Timh_Agoras_Prev"
        Me.SPIN_Timh_Agoras_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Timh_Agoras_Prev.Properties.DisplayFormat.FormatString = "c3"
        Me.SPIN_Timh_Agoras_Prev.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Agoras_Prev.Properties.EditFormat.FormatString = "c3"
        Me.SPIN_Timh_Agoras_Prev.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Agoras_Prev.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Timh_Agoras_Prev.Properties.MaskSettings.Set("mask", "c3")
        Me.SPIN_Timh_Agoras_Prev.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 196608})
        Me.SPIN_Timh_Agoras_Prev.Properties.ReadOnly = True
        Me.SPIN_Timh_Agoras_Prev.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Timh_Agoras_Prev.TabIndex = 8
        '
        'SPIN_Timh_Pwlhshs_Prev
        '
        Me.SPIN_Timh_Pwlhshs_Prev.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Timh_Pwlhshs_Prev.Location = New System.Drawing.Point(228, 130)
        Me.SPIN_Timh_Pwlhshs_Prev.Name = "SPIN_Timh_Pwlhshs_Prev"
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.DisplayFormat.FormatString = "c3"
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.EditFormat.FormatString = "c3"
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.MaskSettings.Set("mask", "c3")
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 196608})
        Me.SPIN_Timh_Pwlhshs_Prev.Properties.ReadOnly = True
        Me.SPIN_Timh_Pwlhshs_Prev.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Timh_Pwlhshs_Prev.TabIndex = 9
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_Layout_Restore)
        Me.GroupControl1.Controls.Add(Me.Grid_List)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 314)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1375, 283)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Ανανεώσεις Συνδρομής"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Layout_Restore.Appearance.Options.UseBackColor = True
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Layout_Restore.Location = New System.Drawing.Point(5, 26)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        Me.BTN_Layout_Restore.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = resources.GetString("ToolTipItem11.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip11
        Me.BTN_Layout_Restore.TabIndex = 2
        Me.BTN_Layout_Restore.TabStop = False
        '
        'Grid_List
        '
        Me.Grid_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_List.Location = New System.Drawing.Point(5, 55)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1365, 223)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        '
        'RDG_Paraggelia
        '
        Me.RDG_Paraggelia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RDG_Paraggelia.EditValue = "3"
        Me.RDG_Paraggelia.Location = New System.Drawing.Point(2, 23)
        Me.RDG_Paraggelia.Name = "RDG_Paraggelia"
        Me.RDG_Paraggelia.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Προσθήκη Εγγραφής σε νέα Παραγγελία"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Προσθήκη Εγγραφής σε Υφιστάμενη Παραγγελία"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Χωρίς Παραγγελία")})
        Me.RDG_Paraggelia.Properties.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.RDG_Paraggelia.Size = New System.Drawing.Size(1371, 80)
        Me.RDG_Paraggelia.TabIndex = 49
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.RDG_Paraggelia)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 604)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1375, 105)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.TabStop = True
        Me.GroupControl2.Text = "Κατά την Καταχώρηση..."
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Syndromes_Ananewsh
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1386, 755)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GROUP_Stoixeia_Ananewshs)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GROUP_Stoixeia_Ananewshs_Pro)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GROUP_Stoixeia_Syndromhs)
        Me.IconOptions.Image = CType(resources.GetObject("Syndromes_Ananewsh.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Syndromes_Ananewsh.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1100, 700)
        Me.Name = "Syndromes_Ananewsh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ανανέωση Συνδρομής"
        CType(Me.GROUP_Stoixeia_Syndromhs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GROUP_Stoixeia_Syndromhs.ResumeLayout(False)
        Me.GROUP_Stoixeia_Syndromhs.PerformLayout()
        CType(Me.CHK_Programmatismos_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Stoixeia_Tim_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Stoixeia_Tim_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia_Syndromhs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Eidos_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths_Ypok_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Typos_Periodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Programmatismos_Hm_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths_Ypok_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Eidos_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Xronos_Periodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Yphresia_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Yphresia_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Timh_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GROUP_Stoixeia_Ananewshs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GROUP_Stoixeia_Ananewshs.ResumeLayout(False)
        Me.GROUP_Stoixeia_Ananewshs.PerformLayout()
        CType(Me.Combo_Timh_Pwlhshs_From.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Timh_Agoras_From.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Posothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia_Ananewshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Typos_Ananewshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Enarkshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Enarkshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COMBO_Typos_Periodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Xronos_Periodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Lhkshs.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Lhkshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Synolo_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Synolo_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GROUP_Stoixeia_Ananewshs_Pro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GROUP_Stoixeia_Ananewshs_Pro.ResumeLayout(False)
        Me.GROUP_Stoixeia_Ananewshs_Pro.PerformLayout()
        CType(Me.TXT_Typos_Ananewshs_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Typos_Periodou_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Posothta_Prev_Epektash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Posothta_Prev_Ananewsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Xronos_Periodou_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia_Ananewshs_Pro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Enarkshs_Prev.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Enarkshs_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Lhkshs_Prev.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Lhkshs_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Synolo_Agoras_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Synolo_Pwlhshs_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Timh_Agoras_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Timh_Pwlhshs_Prev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDG_Paraggelia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
