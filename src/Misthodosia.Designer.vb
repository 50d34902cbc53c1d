Partial Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Misthodosia))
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
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.Spin_Year = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Spin_Year = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Combo_Month = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Month = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BTN_Add_Mass = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Date_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Date_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Date_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Date_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Katasthma = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Katasthma = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Combo_Ergazomenos = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Ergazomenos = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Combo_Typos = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Typos = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemRadioGroup3 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Spin_Year, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Month, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Katasthma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Ergazomenos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Typos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1425, 461)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(45)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BTN_Add_Record, Me.BTN_Edit_Record, Me.BTN_Remove_Record, Me.Find_Type, Me.LUE_Row_Filter, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem3, Me.Spin_Year, Me.Combo_Month, Me.BTN_Add_Mass, Me.BarStaticItem4, Me.BarStaticItem5, Me.DT_Date_Apo, Me.DT_Date_Ews, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem8, Me.Combo_Katasthma, Me.Combo_Ergazomenos, Me.Combo_Typos, Me.BarButtonItem1})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.RibbonControl1.MaxItemId = 156
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 495
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup3, Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.REP_Spin_Year, Me.REP_Combo_Month, Me.REP_DT_Date_Apo, Me.REP_DT_Date_Ews, Me.RepositoryItemCheckedComboBoxEdit1, Me.REP_Combo_Katasthma, Me.REP_Combo_Ergazomenos, Me.REP_Combo_Typos})
        Me.RibbonControl1.Size = New System.Drawing.Size(1425, 150)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 3
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.LargeWidth = 80
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτ" &
    "ελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτ" &
    "ησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 5
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip2
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 6
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip3
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 35
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip4
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 48
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.LargeWidth = 60
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        Me.Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip5
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 49
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip6
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 95
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip7
        '
        'BTN_Save_Filter
        '
        Me.BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        Me.BTN_Save_Filter.Id = 105
        Me.BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Save_Filter.Name = "BTN_Save_Filter"
        Me.BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Delete_Filter
        '
        Me.BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        Me.BTN_Delete_Filter.Id = 106
        Me.BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        Me.BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'Pull_Down_Menu_Filters
        '
        Me.Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Me.Pull_Down_Menu_Filters.Id = 125
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Me.Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip8
        Me.Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BTN_Update_Filter
        '
        Me.BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        Me.BTN_Update_Filter.Id = 126
        Me.BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Update_Filter.Name = "BTN_Update_Filter"
        '
        'BTN_Rename_Filter
        '
        Me.BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        Me.BTN_Rename_Filter.Id = 127
        Me.BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        '
        'BTN_Add_Record
        '
        Me.BTN_Add_Record.Caption = "Προσθήκη"
        Me.BTN_Add_Record.Id = 128
        Me.BTN_Add_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Record.Name = "BTN_Add_Record"
        Me.BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Προσθήκη Εγγραφής"
        ToolTipItem9.Text = "Προσθέτει νέα εγγραφή στην λίστα."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.BTN_Add_Record.SuperTip = SuperToolTip9
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Caption = "Διαχείριση"
        Me.BTN_Edit_Record.Id = 129
        Me.BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Τροποποίησης Εγγραφής"
        ToolTipItem10.Text = "Ανοίγει παράθυρο για τροποποίηση της επιλεγμένης εγγραφής." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Μπορ" &
    "είτε επίσης να κάνετε και Double Click στην εγγραφή."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.BTN_Edit_Record.SuperTip = SuperToolTip10
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Caption = "Διαγραφή"
        Me.BTN_Remove_Record.Id = 130
        Me.BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Διαγραφή Εγγραφής"
        ToolTipItem11.Text = "Διαγράφει την επιλεγμένη εγγραφή."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.BTN_Remove_Record.SuperTip = SuperToolTip11
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup1
        Me.Find_Type.EditHeight = 60
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 135
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip12
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 136
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem13.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip13
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Επιλογή Έτους"
        Me.BarStaticItem1.Id = 137
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Επιλογή Μήνα"
        Me.BarStaticItem2.Id = 138
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Επιλογή Τύπου"
        Me.BarStaticItem3.Id = 139
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Spin_Year
        '
        Me.Spin_Year.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.Spin_Year.Edit = Me.REP_Spin_Year
        Me.Spin_Year.EditWidth = 150
        Me.Spin_Year.Id = 140
        Me.Spin_Year.Name = "Spin_Year"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Επιλογή έτους μισθοδοσίας"
        ToolTipItem14.Text = "Ορίζει το έτος στο οποίο θα καταχωρηθεί η τρέχουσα μισθοδοσία."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.Spin_Year.SuperTip = SuperToolTip14
        '
        'REP_Spin_Year
        '
        Me.REP_Spin_Year.Appearance.Options.UseTextOptions = True
        Me.REP_Spin_Year.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.REP_Spin_Year.AutoHeight = False
        Me.REP_Spin_Year.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Spin_Year.DisplayFormat.FormatString = "f0"
        Me.REP_Spin_Year.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_Spin_Year.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_Spin_Year.MaskSettings.Set("mask", "f0")
        Me.REP_Spin_Year.MaxLength = 4
        Me.REP_Spin_Year.MaxValue = New Decimal(New Integer() {2045, 0, 0, 0})
        Me.REP_Spin_Year.MinValue = New Decimal(New Integer() {2010, 0, 0, 0})
        Me.REP_Spin_Year.Name = "REP_Spin_Year"
        '
        'Combo_Month
        '
        Me.Combo_Month.Edit = Me.REP_Combo_Month
        Me.Combo_Month.EditWidth = 150
        Me.Combo_Month.Id = 141
        Me.Combo_Month.Name = "Combo_Month"
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Επιλογή μήνα μισθοδοσίας"
        ToolTipItem15.Text = "Ορίζει τον μήνα στον οποίο θα καταχωρηθεί η τρέχουσα μισθοδοσία."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.Combo_Month.SuperTip = SuperToolTip15
        '
        'REP_Combo_Month
        '
        Me.REP_Combo_Month.AutoHeight = False
        Me.REP_Combo_Month.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Month.Name = "REP_Combo_Month"
        Me.REP_Combo_Month.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BTN_Add_Mass
        '
        Me.BTN_Add_Mass.Caption = "Μαζική Προσθήκη"
        Me.BTN_Add_Mass.Id = 143
        Me.BTN_Add_Mass.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Mass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Mass.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Mass.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Mass.LargeWidth = 80
        Me.BTN_Add_Mass.Name = "BTN_Add_Mass"
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Μαζική καταχώρηση μισθοδοσίας"
        ToolTipItem16.Text = "Εύκολή καταχώρηση της μισθοδοσίας του μήνα για όλους τους εργαζόμενους μαζικά."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.BTN_Add_Mass.SuperTip = SuperToolTip16
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem4.Id = 144
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem5.Id = 145
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DT_Date_Apo
        '
        Me.DT_Date_Apo.Edit = Me.REP_DT_Date_Apo
        Me.DT_Date_Apo.EditWidth = 90
        Me.DT_Date_Apo.Id = 146
        Me.DT_Date_Apo.Name = "DT_Date_Apo"
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Εύρος Ημερομηνιών (Από)"
        ToolTipItem17.Text = "Επιλογή παλαιότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.DT_Date_Apo.SuperTip = SuperToolTip17
        '
        'REP_DT_Date_Apo
        '
        Me.REP_DT_Date_Apo.AutoHeight = False
        Me.REP_DT_Date_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Apo.Name = "REP_DT_Date_Apo"
        '
        'DT_Date_Ews
        '
        Me.DT_Date_Ews.Edit = Me.REP_DT_Date_Ews
        Me.DT_Date_Ews.EditWidth = 90
        Me.DT_Date_Ews.Id = 147
        Me.DT_Date_Ews.Name = "DT_Date_Ews"
        ToolTipTitleItem18.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ToolTipTitleItem18.Text = "Εύρος Ημερομηνιών (Έως)"
        ToolTipItem18.Text = "Επιλογή νεότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.DT_Date_Ews.SuperTip = SuperToolTip18
        '
        'REP_DT_Date_Ews
        '
        Me.REP_DT_Date_Ews.AutoHeight = False
        Me.REP_DT_Date_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Ews.Name = "REP_DT_Date_Ews"
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "Τύπος:"
        Me.BarStaticItem6.Id = 148
        Me.BarStaticItem6.ImageOptions.Image = CType(resources.GetObject("BarStaticItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem6.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem6.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem6.Name = "BarStaticItem6"
        Me.BarStaticItem6.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "Κατάστημα:"
        Me.BarStaticItem7.Id = 149
        Me.BarStaticItem7.ImageOptions.Image = CType(resources.GetObject("BarStaticItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem7.Name = "BarStaticItem7"
        Me.BarStaticItem7.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Εργαζόμενος:"
        Me.BarStaticItem8.Id = 150
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Katasthma
        '
        Me.Combo_Katasthma.Edit = Me.REP_Combo_Katasthma
        Me.Combo_Katasthma.EditWidth = 230
        Me.Combo_Katasthma.Enabled = False
        Me.Combo_Katasthma.Id = 152
        Me.Combo_Katasthma.Name = "Combo_Katasthma"
        ToolTipTitleItem19.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Καταστήματα Επιχείρησης"
        ToolTipItem19.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem19.Text = resources.GetString("ToolTipItem19.Text")
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.Combo_Katasthma.SuperTip = SuperToolTip19
        '
        'REP_Combo_Katasthma
        '
        Me.REP_Combo_Katasthma.AutoHeight = False
        Me.REP_Combo_Katasthma.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Katasthma.Name = "REP_Combo_Katasthma"
        '
        'Combo_Ergazomenos
        '
        Me.Combo_Ergazomenos.Edit = Me.REP_Combo_Ergazomenos
        Me.Combo_Ergazomenos.EditWidth = 230
        Me.Combo_Ergazomenos.Id = 153
        Me.Combo_Ergazomenos.Name = "Combo_Ergazomenos"
        ToolTipTitleItem20.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ToolTipTitleItem20.Text = "Εργαζόμενοι"
        ToolTipItem20.Text = "Επιλογή των επιθυμητών εργαζόμενων για αναζήτηση και προβολή μισθοδοσίας στην λί" &
    "στα."
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.Combo_Ergazomenos.SuperTip = SuperToolTip20
        '
        'REP_Combo_Ergazomenos
        '
        Me.REP_Combo_Ergazomenos.AutoHeight = False
        Me.REP_Combo_Ergazomenos.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Ergazomenos.Name = "REP_Combo_Ergazomenos"
        '
        'Combo_Typos
        '
        Me.Combo_Typos.Edit = Me.REP_Combo_Typos
        Me.Combo_Typos.EditWidth = 230
        Me.Combo_Typos.Id = 154
        Me.Combo_Typos.Name = "Combo_Typos"
        ToolTipTitleItem21.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ToolTipTitleItem21.Text = "Τύποι μισθοδοσίας"
        ToolTipItem21.Text = "Επιλογή των επιθυμητών τύπων μισθοδοσίας για αναζήτηση και προβολή στην λίστα."
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.Combo_Typos.SuperTip = SuperToolTip21
        '
        'REP_Combo_Typos
        '
        Me.REP_Combo_Typos.AutoHeight = False
        Me.REP_Combo_Typos.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Typos.Name = "REP_Combo_Typos"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 155
        Me.BarButtonItem1.ImageOptions.Image = My.Resources.Resources.suggestion_16x16
        Me.BarButtonItem1.ImageOptions.LargeImage = My.Resources.Resources.suggestion_32x32
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup5, Me.RibbonPageGroup4, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Επιλογές"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DT_Date_Apo)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DT_Date_Ews)
        Me.RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Typos)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Katasthma)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Ergazomenos)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Add_Mass)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Add_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Edit_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Remove_Record)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Διαχείριση Εγγραφών"
        '
        'Επι
        '
        Me.Επι.ItemLinks.Add(Me.Chk_Show_Find)
        Me.Επι.ItemLinks.Add(Me.Find_Type)
        Me.Επι.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.Επι.ItemLinks.Add(Me.LUE_Row_Filter)
        Me.Επι.ItemLinks.Add(Me.Pull_Down_Menu_Filters)
        Me.Επι.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.Επι.Name = "Επι"
        Me.Επι.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup6})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Εξαγωγή Εγγραφών Λίστας"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "RibbonPageGroup6"
        '
        'RepositoryItemRadioGroup3
        '
        Me.RepositoryItemRadioGroup3.Name = "RepositoryItemRadioGroup3"
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'BTN_Mail_PDF
        '
        Me.BTN_Mail_PDF.Caption = "Αποστολή Αρχείου PDF"
        Me.BTN_Mail_PDF.Id = 85
        Me.BTN_Mail_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Mail_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Mail_PDF.Name = "BTN_Mail_PDF"
        '
        'BTN_Mail_XLS
        '
        Me.BTN_Mail_XLS.Caption = "Αποστολή Αρχείου XLS"
        Me.BTN_Mail_XLS.Enabled = False
        Me.BTN_Mail_XLS.Id = 86
        Me.BTN_Mail_XLS.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Mail_XLS.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Mail_XLS.Name = "BTN_Mail_XLS"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 107
        Me.BarButtonItem5.Name = "BarButtonItem5"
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
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1425, 461)
        Me.SplitContainerControl1.SplitterPosition = 468
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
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
        'Misthodosia
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1425, 611)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = My.Resources.Resources.Pay_16x16
        Me.MinimumSize = New System.Drawing.Size(925, 300)
        Me.Name = "Misthodosia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Μισθοδοσία Εργαζόμενων"
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Spin_Year, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Month, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Katasthma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Ergazomenos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Typos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
