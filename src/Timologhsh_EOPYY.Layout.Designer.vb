Partial Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Timologhsh_EOPYY))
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
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Edit_Parastatika = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Lista_Parastatikwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.CHK_Edit_Katasthmata = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Katasthmata = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.RDG_Katastash = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Rebate_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem14 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem15 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem16 = New DevExpress.XtraBars.BarStaticItem()
        Me.BAR_TXT_1_Kathara = New DevExpress.XtraBars.BarEditItem()
        Me.REP_1_Kathara = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BAR_TXT_1_FPA = New DevExpress.XtraBars.BarEditItem()
        Me.REP_1_FPA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem17 = New DevExpress.XtraBars.BarStaticItem()
        Me.BAR_TXT_1_Synolo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_1_Synolo = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BAR_TXT_2_Kathara = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BAR_TXT_2_FPA = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BAR_TXT_2_Synolo = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BTN_Add_Paraggelia = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_CSV = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Edit_Apothikh = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Lista_Apothikwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BAR_TXT_Temaxia = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem()
        Me.Spin_Rebate_Poso = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Spin_Rebate_Poso = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Rebate_Pososto = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Settings = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Only_View = New DevExpress.XtraBars.BarCheckItem()
        Me.Αναζήτηση = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Epeksergasia = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Lista_Parastatikwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Katasthmata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_1_Kathara, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_1_FPA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_1_Synolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Lista_Apothikwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Spin_Rebate_Poso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(45)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BarStaticItem1, Me.BarStaticItem2, Me.DT_Hm_Apo, Me.DT_Hm_Ews, Me.BarStaticItem3, Me.BarStaticItem4, Me.CHK_Edit_Parastatika, Me.CHK_Edit_Katasthmata, Me.BarStaticItem5, Me.RDG_Katastash, Me.BTN_Restore_Layout, Me.Chk_Show_Find, Me.Find_Type, Me.BarStaticItem7, Me.BTN_Rebate_Refresh, Me.BarStaticItem8, Me.BarStaticItem9, Me.BarStaticItem10, Me.BarStaticItem14, Me.BarStaticItem15, Me.BarStaticItem16, Me.BAR_TXT_1_Kathara, Me.BAR_TXT_1_FPA, Me.BarStaticItem17, Me.BAR_TXT_1_Synolo, Me.BAR_TXT_2_Kathara, Me.BAR_TXT_2_FPA, Me.BAR_TXT_2_Synolo, Me.BTN_Add_Paraggelia, Me.BTN_Export_CSV, Me.BTN_Export_XLSX, Me.BarStaticItem11, Me.CHK_Edit_Apothikh, Me.BarStaticItem6, Me.BAR_TXT_Temaxia, Me.BarStaticItem12, Me.Spin_Rebate_Poso, Me.Spin_Rebate_Pososto, Me.BTN_Export_PDF, Me.BTN_Export_DOCX, Me.BTN_Settings, Me.Chk_Only_View})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.RibbonControl1.MaxItemId = 59
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 495
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Αναζήτηση, Me.RibbonPage_Epeksergasia, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.REP_Lista_Parastatikwn, Me.REP_Katasthmata, Me.RepositoryItemRadioGroup1, Me.RepositoryItemRadioGroup2, Me.REP_1_Kathara, Me.REP_1_FPA, Me.REP_1_Synolo, Me.RepositoryItemTextEdit6, Me.RepositoryItemTextEdit7, Me.RepositoryItemTextEdit8, Me.REP_Lista_Apothikwn, Me.RepositoryItemTextEdit9, Me.REP_Spin_Rebate_Poso, Me.RepositoryItemSpinEdit2})
        Me.RibbonControl1.Size = New System.Drawing.Size(1646, 150)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 1
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.LargeWidth = 80
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτελέσμ" &
    "ατα της λίστας, με δεδομένα από την DataBase, ανάλογα με τι" &
    "ς επιλογές αναζήτησης που έχετε ορίσει.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem1.Id = 2
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem2.Id = 3
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Edit = Me.RepositoryItemDateEdit1
        Me.DT_Hm_Apo.EditWidth = 90
        Me.DT_Hm_Apo.Id = 4
        Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'DT_Hm_Ews
        '
        Me.DT_Hm_Ews.Edit = Me.RepositoryItemDateEdit2
        Me.DT_Hm_Ews.EditWidth = 90
        Me.DT_Hm_Ews.Id = 5
        Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Παραστατικό Λιανικής:"
        Me.BarStaticItem3.Id = 6
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Καταστήμα Πώλησης:"
        Me.BarStaticItem4.Id = 7
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CHK_Edit_Parastatika
        '
        Me.CHK_Edit_Parastatika.Edit = Me.REP_Lista_Parastatikwn
        Me.CHK_Edit_Parastatika.EditValue = ""
        Me.CHK_Edit_Parastatika.EditWidth = 290
        Me.CHK_Edit_Parastatika.Enabled = False
        Me.CHK_Edit_Parastatika.Id = 10
        Me.CHK_Edit_Parastatika.Name = "CHK_Edit_Parastatika"
        '
        'REP_Lista_Parastatikwn
        '
        Me.REP_Lista_Parastatikwn.AutoHeight = False
        Me.REP_Lista_Parastatikwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Lista_Parastatikwn.Name = "REP_Lista_Parastatikwn"
        '
        'CHK_Edit_Katasthmata
        '
        Me.CHK_Edit_Katasthmata.Edit = Me.REP_Katasthmata
        Me.CHK_Edit_Katasthmata.EditValue = ""
        Me.CHK_Edit_Katasthmata.EditWidth = 290
        Me.CHK_Edit_Katasthmata.Enabled = False
        Me.CHK_Edit_Katasthmata.Id = 11
        Me.CHK_Edit_Katasthmata.Name = "CHK_Edit_Katasthmata"
        '
        'REP_Katasthmata
        '
        Me.REP_Katasthmata.AutoHeight = False
        Me.REP_Katasthmata.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Katasthmata.Name = "REP_Katasthmata"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "  "
        Me.BarStaticItem5.Id = 12
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'RDG_Katastash
        '
        Me.RDG_Katastash.Edit = Me.RepositoryItemRadioGroup1
        Me.RDG_Katastash.EditHeight = 100
        Me.RDG_Katastash.EditValue = "1"
        Me.RDG_Katastash.EditWidth = 120
        Me.RDG_Katastash.Id = 14
        Me.RDG_Katastash.Name = "RDG_Katastash"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Εκκρεμή"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Μετασχηματισμένα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Ακυρωμένα")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 15
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip2
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 17
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip3
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup2
        Me.Find_Type.EditHeight = 50
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 18
        Me.Find_Type.Name = "Find_Type"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip4
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Columns = 1
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, "2")})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "Rebate (Ποσό):"
        Me.BarStaticItem7.Id = 20
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'BTN_Rebate_Refresh
        '
        Me.BTN_Rebate_Refresh.Id = 22
        Me.BTN_Rebate_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Rebate_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rebate_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rebate_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Rebate_Refresh.Name = "BTN_Rebate_Refresh"
        Me.BTN_Rebate_Refresh.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Καθαρά:"
        Me.BarStaticItem8.Id = 23
        Me.BarStaticItem8.Name = "BarStaticItem8"
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Caption = "Φ.Π.Α:"
        Me.BarStaticItem9.Id = 24
        Me.BarStaticItem9.Name = "BarStaticItem9"
        '
        'BarStaticItem10
        '
        Me.BarStaticItem10.Caption = "Σύνολο:"
        Me.BarStaticItem10.Id = 25
        Me.BarStaticItem10.Name = "BarStaticItem10"
        '
        'BarStaticItem14
        '
        Me.BarStaticItem14.Caption = "Καθαρά:"
        Me.BarStaticItem14.Id = 29
        Me.BarStaticItem14.Name = "BarStaticItem14"
        '
        'BarStaticItem15
        '
        Me.BarStaticItem15.Caption = "Φ.Π.Α:"
        Me.BarStaticItem15.Id = 30
        Me.BarStaticItem15.Name = "BarStaticItem15"
        '
        'BarStaticItem16
        '
        Me.BarStaticItem16.Caption = "Σύνολο:"
        Me.BarStaticItem16.Id = 31
        Me.BarStaticItem16.Name = "BarStaticItem16"
        '
        'BAR_TXT_1_Kathara
        '
        Me.BAR_TXT_1_Kathara.Edit = Me.REP_1_Kathara
        Me.BAR_TXT_1_Kathara.EditValue = 0.0R
        Me.BAR_TXT_1_Kathara.EditWidth = 100
        Me.BAR_TXT_1_Kathara.Id = 35
        Me.BAR_TXT_1_Kathara.Name = "BAR_TXT_1_Kathara"
        '
        'REP_1_Kathara
        '
        Me.REP_1_Kathara.Appearance.Options.UseTextOptions = True
        Me.REP_1_Kathara.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.REP_1_Kathara.AutoHeight = False
        Me.REP_1_Kathara.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_Kathara.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_Kathara.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.REP_1_Kathara.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.REP_1_Kathara.MaskSettings.Set("mask", "c3")
        Me.REP_1_Kathara.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.REP_1_Kathara.MaskSettings.Set("culture", "el")
        Me.REP_1_Kathara.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.REP_1_Kathara.MaskSettings.Set("valueType", GetType(Double))
        Me.REP_1_Kathara.MaskSettings.Set("hideInsignificantZeros", True)
        Me.REP_1_Kathara.Name = "REP_1_Kathara"
        Me.REP_1_Kathara.NullText = "0"
        Me.REP_1_Kathara.ReadOnly = True
        Me.REP_1_Kathara.UseMaskAsDisplayFormat = True
        '
        'BAR_TXT_1_FPA
        '
        Me.BAR_TXT_1_FPA.Edit = Me.REP_1_FPA
        Me.BAR_TXT_1_FPA.EditValue = 0.0R
        Me.BAR_TXT_1_FPA.EditWidth = 100
        Me.BAR_TXT_1_FPA.Id = 36
        Me.BAR_TXT_1_FPA.Name = "BAR_TXT_1_FPA"
        '
        'REP_1_FPA
        '
        Me.REP_1_FPA.Appearance.Options.UseTextOptions = True
        Me.REP_1_FPA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.REP_1_FPA.AutoHeight = False
        Me.REP_1_FPA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_FPA.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_FPA.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.REP_1_FPA.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.REP_1_FPA.MaskSettings.Set("mask", "c3")
        Me.REP_1_FPA.MaskSettings.Set("culture", "el")
        Me.REP_1_FPA.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.REP_1_FPA.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.REP_1_FPA.MaskSettings.Set("hideInsignificantZeros", False)
        Me.REP_1_FPA.Name = "REP_1_FPA"
        Me.REP_1_FPA.NullText = "0"
        Me.REP_1_FPA.ReadOnly = True
        Me.REP_1_FPA.UseMaskAsDisplayFormat = True
        '
        'BarStaticItem17
        '
        Me.BarStaticItem17.Caption = "Rebate (Ποσοστό):"
        Me.BarStaticItem17.Id = 37
        Me.BarStaticItem17.Name = "BarStaticItem17"
        '
        'BAR_TXT_1_Synolo
        '
        Me.BAR_TXT_1_Synolo.Edit = Me.REP_1_Synolo
        Me.BAR_TXT_1_Synolo.EditValue = 0.0R
        Me.BAR_TXT_1_Synolo.EditWidth = 100
        Me.BAR_TXT_1_Synolo.Id = 39
        Me.BAR_TXT_1_Synolo.Name = "BAR_TXT_1_Synolo"
        '
        'REP_1_Synolo
        '
        Me.REP_1_Synolo.Appearance.Options.UseTextOptions = True
        Me.REP_1_Synolo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.REP_1_Synolo.AutoHeight = False
        Me.REP_1_Synolo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_Synolo.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_1_Synolo.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.REP_1_Synolo.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.REP_1_Synolo.MaskSettings.Set("mask", "c3")
        Me.REP_1_Synolo.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.REP_1_Synolo.MaskSettings.Set("hideInsignificantZeros", False)
        Me.REP_1_Synolo.Name = "REP_1_Synolo"
        Me.REP_1_Synolo.ReadOnly = True
        Me.REP_1_Synolo.UseMaskAsDisplayFormat = True
        '
        'BAR_TXT_2_Kathara
        '
        Me.BAR_TXT_2_Kathara.Edit = Me.RepositoryItemTextEdit6
        Me.BAR_TXT_2_Kathara.EditValue = 0.0R
        Me.BAR_TXT_2_Kathara.EditWidth = 100
        Me.BAR_TXT_2_Kathara.Id = 40
        Me.BAR_TXT_2_Kathara.Name = "BAR_TXT_2_Kathara"
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit6.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit6.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.RepositoryItemTextEdit6.MaskSettings.Set("mask", "c")
        Me.RepositoryItemTextEdit6.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.RepositoryItemTextEdit6.MaskSettings.Set("hideInsignificantZeros", False)
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        Me.RepositoryItemTextEdit6.ReadOnly = True
        Me.RepositoryItemTextEdit6.UseMaskAsDisplayFormat = True
        '
        'BAR_TXT_2_FPA
        '
        Me.BAR_TXT_2_FPA.Edit = Me.RepositoryItemTextEdit7
        Me.BAR_TXT_2_FPA.EditValue = 0.0R
        Me.BAR_TXT_2_FPA.EditWidth = 100
        Me.BAR_TXT_2_FPA.Id = 41
        Me.BAR_TXT_2_FPA.Name = "BAR_TXT_2_FPA"
        '
        'RepositoryItemTextEdit7
        '
        Me.RepositoryItemTextEdit7.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit7.AutoHeight = False
        Me.RepositoryItemTextEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit7.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit7.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.RepositoryItemTextEdit7.MaskSettings.Set("mask", "c")
        Me.RepositoryItemTextEdit7.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.RepositoryItemTextEdit7.MaskSettings.Set("hideInsignificantZeros", False)
        Me.RepositoryItemTextEdit7.Name = "RepositoryItemTextEdit7"
        Me.RepositoryItemTextEdit7.ReadOnly = True
        Me.RepositoryItemTextEdit7.UseMaskAsDisplayFormat = True
        '
        'BAR_TXT_2_Synolo
        '
        Me.BAR_TXT_2_Synolo.Edit = Me.RepositoryItemTextEdit8
        Me.BAR_TXT_2_Synolo.EditValue = 0.0R
        Me.BAR_TXT_2_Synolo.EditWidth = 100
        Me.BAR_TXT_2_Synolo.Id = 42
        Me.BAR_TXT_2_Synolo.Name = "BAR_TXT_2_Synolo"
        '
        'RepositoryItemTextEdit8
        '
        Me.RepositoryItemTextEdit8.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit8.AutoHeight = False
        Me.RepositoryItemTextEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit8.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit8.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.RepositoryItemTextEdit8.MaskSettings.Set("mask", "c")
        Me.RepositoryItemTextEdit8.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.RepositoryItemTextEdit8.MaskSettings.Set("hideInsignificantZeros", False)
        Me.RepositoryItemTextEdit8.Name = "RepositoryItemTextEdit8"
        Me.RepositoryItemTextEdit8.ReadOnly = True
        Me.RepositoryItemTextEdit8.UseMaskAsDisplayFormat = True
        '
        'BTN_Add_Paraggelia
        '
        Me.BTN_Add_Paraggelia.Caption = "Καταχώρηση Παραγγελίας"
        Me.BTN_Add_Paraggelia.Id = 44
        Me.BTN_Add_Paraggelia.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Paraggelia.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Paraggelia.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Paraggelia.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Paraggelia.Name = "BTN_Add_Paraggelia"
        '
        'BTN_Export_CSV
        '
        Me.BTN_Export_CSV.Caption = "Εξαγωγή σε Γραμμικό Αρχείο"
        Me.BTN_Export_CSV.Enabled = False
        Me.BTN_Export_CSV.Id = 45
        Me.BTN_Export_CSV.ImageOptions.Image = CType(resources.GetObject("BTN_Export_CSV.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_CSV.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_CSV.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_CSV.Name = "BTN_Export_CSV"
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 46
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip5
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Caption = "Αποθήκη Εξαγωγής:"
        Me.BarStaticItem11.Id = 48
        Me.BarStaticItem11.ImageOptions.Image = CType(resources.GetObject("BarStaticItem11.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem11.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem11.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem11.Name = "BarStaticItem11"
        Me.BarStaticItem11.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CHK_Edit_Apothikh
        '
        Me.CHK_Edit_Apothikh.Edit = Me.REP_Lista_Apothikwn
        Me.CHK_Edit_Apothikh.EditValue = ""
        Me.CHK_Edit_Apothikh.EditWidth = 290
        Me.CHK_Edit_Apothikh.Id = 49
        Me.CHK_Edit_Apothikh.Name = "CHK_Edit_Apothikh"
        '
        'REP_Lista_Apothikwn
        '
        Me.REP_Lista_Apothikwn.AutoHeight = False
        Me.REP_Lista_Apothikwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Lista_Apothikwn.Name = "REP_Lista_Apothikwn"
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "  "
        Me.BarStaticItem6.Id = 50
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BAR_TXT_Temaxia
        '
        Me.BAR_TXT_Temaxia.Edit = Me.RepositoryItemTextEdit9
        Me.BAR_TXT_Temaxia.EditValue = 0
        Me.BAR_TXT_Temaxia.EditWidth = 100
        Me.BAR_TXT_Temaxia.Id = 51
        Me.BAR_TXT_Temaxia.Name = "BAR_TXT_Temaxia"
        '
        'RepositoryItemTextEdit9
        '
        Me.RepositoryItemTextEdit9.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit9.AutoHeight = False
        Me.RepositoryItemTextEdit9.Name = "RepositoryItemTextEdit9"
        Me.RepositoryItemTextEdit9.NullText = "0"
        Me.RepositoryItemTextEdit9.ReadOnly = True
        '
        'BarStaticItem12
        '
        Me.BarStaticItem12.Caption = "Τεμάχια:"
        Me.BarStaticItem12.Id = 52
        Me.BarStaticItem12.Name = "BarStaticItem12"
        '
        'Spin_Rebate_Poso
        '
        Me.Spin_Rebate_Poso.Edit = Me.REP_Spin_Rebate_Poso
        Me.Spin_Rebate_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 131072})
        Me.Spin_Rebate_Poso.EditWidth = 100
        Me.Spin_Rebate_Poso.Id = 53
        Me.Spin_Rebate_Poso.Name = "Spin_Rebate_Poso"
        '
        'REP_Spin_Rebate_Poso
        '
        Me.REP_Spin_Rebate_Poso.AutoHeight = False
        Me.REP_Spin_Rebate_Poso.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Spin_Rebate_Poso.DisplayFormat.FormatString = "##,##0.00 \€"
        Me.REP_Spin_Rebate_Poso.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_Spin_Rebate_Poso.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_Spin_Rebate_Poso.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.REP_Spin_Rebate_Poso.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.REP_Spin_Rebate_Poso.MaskSettings.Set("culture", "el")
        Me.REP_Spin_Rebate_Poso.MaskSettings.Set("mask", "##,##0.00 \€")
        Me.REP_Spin_Rebate_Poso.Name = "REP_Spin_Rebate_Poso"
        '
        'Spin_Rebate_Pososto
        '
        Me.Spin_Rebate_Pososto.Edit = Me.RepositoryItemSpinEdit2
        Me.Spin_Rebate_Pososto.EditWidth = 100
        Me.Spin_Rebate_Pososto.Enabled = False
        Me.Spin_Rebate_Pososto.Id = 54
        Me.Spin_Rebate_Pososto.Name = "Spin_Rebate_Pososto"
        '
        'RepositoryItemSpinEdit2
        '
        Me.RepositoryItemSpinEdit2.AutoHeight = False
        Me.RepositoryItemSpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit2.DisplayFormat.FormatString = "##,##0.00000 \%"
        Me.RepositoryItemSpinEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit2.EditFormat.FormatString = "##,##0.00000 \%"
        Me.RepositoryItemSpinEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit2.MaskSettings.Set("culture", "el")
        Me.RepositoryItemSpinEdit2.MaskSettings.Set("mask", "n5")
        Me.RepositoryItemSpinEdit2.Name = "RepositoryItemSpinEdit2"
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 55
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip6
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 56
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip7
        '
        'BTN_Settings
        '
        Me.BTN_Settings.Caption = "Προεπιλογές Χρήστη"
        Me.BTN_Settings.Id = 57
        Me.BTN_Settings.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Settings.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Settings.Name = "BTN_Settings"
        '
        'Chk_Only_View
        '
        Me.Chk_Only_View.Caption = "Μόνο Προβολή Αποτελεσμάτων"
        Me.Chk_Only_View.Id = 58
        Me.Chk_Only_View.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Only_View.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Only_View.Name = "Chk_Only_View"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.Chk_Only_View.SuperTip = SuperToolTip8
        '
        'Αναζήτηση
        '
        Me.Αναζήτηση.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup5, Me.RibbonPageGroup4, Me.RibbonPageGroup1, Me.RibbonPageGroup10})
        Me.Αναζήτηση.Name = "Αναζήτηση"
        Me.Αναζήτηση.Text = "Αναζήτηση"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.RDG_Katastash, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.DT_Hm_Apo)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.DT_Hm_Ews)
        Me.RibbonPageGroup5.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Chk_Only_View)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem11)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Edit_Parastatika)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Edit_Katasthmata)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Edit_Apothikh)
        Me.RibbonPageGroup4.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTN_Settings)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Text = "Ρυθμίσεις"
        '
        'RibbonPage_Epeksergasia
        '
        Me.RibbonPage_Epeksergasia.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8, Me.RibbonPageGroup7, Me.RibbonPageGroup2, Me.RibbonPageGroup9})
        Me.RibbonPage_Epeksergasia.Name = "RibbonPage_Epeksergasia"
        Me.RibbonPage_Epeksergasia.Text = "Επεξεργασία"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarStaticItem14)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarStaticItem15)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarStaticItem16)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BAR_TXT_1_Kathara)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BAR_TXT_1_FPA)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BAR_TXT_1_Synolo)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Προ Rebate"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarStaticItem17)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarStaticItem12)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Spin_Rebate_Poso)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Spin_Rebate_Pososto)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BAR_TXT_Temaxia)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BTN_Rebate_Refresh)
        Me.RibbonPageGroup7.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Υπολογισμός Rebate"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem9)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem10)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BAR_TXT_2_Kathara)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BAR_TXT_2_FPA)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BAR_TXT_2_Synolo)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Μετά Rebate"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BTN_Add_Paraggelia)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BTN_Export_CSV)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "Ολοκλήρωση Εργασιών"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Εξαγωγή Λίστας"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.Grid_List.Size = New System.Drawing.Size(1646, 461)
        Me.Grid_List.TabIndex = 2
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 150)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1646, 461)
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'DefaultToolTipController1.DefaultController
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
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Timologhsh_EOPYY
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1646, 611)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Timologhsh_EOPYY.IconOptions.Image"), System.Drawing.Image)
        Me.MinimumSize = New System.Drawing.Size(1298, 643)
        Me.Name = "Timologhsh_EOPYY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Τιμολόγηση ΕΟΠYΥ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Lista_Parastatikwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Katasthmata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_1_Kathara, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_1_FPA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_1_Synolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Lista_Apothikwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Spin_Rebate_Poso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
