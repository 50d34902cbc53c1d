Partial Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apografh_Apothikhs))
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
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem13 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem14 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        Grid_List = New DevExpress.XtraGrid.GridControl()
        GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Find_Type = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        BTN_Layout_Save = New DevExpress.XtraBars.BarButtonItem()
        BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        BTN_Apografh_Start = New DevExpress.XtraBars.BarButtonItem()
        CHK_Ypolog1 = New DevExpress.XtraBars.BarCheckItem()
        CHK_Ypolog2 = New DevExpress.XtraBars.BarCheckItem()
        COMBO_Ypolog1 = New DevExpress.XtraBars.BarEditItem()
        REP_COMBO_Ypolog1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        CHK_Ypolog3 = New DevExpress.XtraBars.BarCheckItem()
        CHK_Ypolog4 = New DevExpress.XtraBars.BarCheckItem()
        COMBO_Ypolog2 = New DevExpress.XtraBars.BarEditItem()
        REP_COMBO_Ypolog2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        COMBO_Ypolog3 = New DevExpress.XtraBars.BarEditItem()
        REP_COMBO_Ypolog3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        COMBO_Ypolog4 = New DevExpress.XtraBars.BarEditItem()
        REP_COMBO_Ypolog4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        BTN_Ypologismos_Kostous = New DevExpress.XtraBars.BarButtonItem()
        BTN_Save_To_Peg = New DevExpress.XtraBars.BarButtonItem()
        BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        LUE_Kin_Eisagwghs = New DevExpress.XtraBars.BarEditItem()
        REP_LUE_Kin_Eisagwghs = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        LUE_Kin_Eksagwghs = New DevExpress.XtraBars.BarEditItem()
        REP_LUE_Kin_Eksagwghs = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        REP_CHK_Promhtheytes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        REP_CHK_Typoi_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        REP_CHK_Omades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        REP_CHK_YpoOmades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        REP_CHK_Kataskeyastes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(components)
        RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(components)
        CType(Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_COMBO_Ypolog1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_COMBO_Ypolog2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_COMBO_Ypolog3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_COMBO_Ypolog4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_LUE_Kin_Eisagwghs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_LUE_Kin_Eksagwghs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_CHK_Promhtheytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_CHK_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_CHK_Kataskeyastes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.Panel1.SuspendLayout()
        CType(SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.SuspendLayout()
        SuspendLayout()
        ' SplashScreenManager1
        SplashScreenManager1.ClosingDelay = 500
        ' Grid_List
        Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Grid_List.Location = New System.Drawing.Point(0, 0)
        Grid_List.MainView = GV_List
        Grid_List.Name = "Grid_List"
        Grid_List.Size = New System.Drawing.Size(1660, 564)
        Grid_List.TabIndex = 0
        Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {GV_List})
        ' GV_List
        GV_List.GridControl = Grid_List
        GV_List.Name = "GV_List"
        GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        ' RibbonControl1
        RibbonControl1.ExpandCollapseItem.Id = 0
        RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {RibbonControl1.ExpandCollapseItem, BTN_Refresh, BTN_Export_PDF, BTN_Export_XLSX, BarStaticItem1, BarStaticItem2, DT_Hm_Apo, DT_Hm_Ews, BTN_Export_DOCX, Chk_Show_Find, Chk_Show_Row_Filters, BTN_Mail_PDF, BTN_Mail_XLS, Find_Type, BTN_Restore_Layout, BTN_Save_Filter, BTN_Delete_Filter, BarButtonItem5, LUE_Row_Filter, BarStaticItem6, BarStaticItem9, BarStaticItem10, Pull_Down_Menu_Filters, BTN_Update_Filter, BTN_Rename_Filter, BarEditItem2, BTN_Layout_Save, BTN_Add_Record, BTN_Apografh_Start, CHK_Ypolog1, CHK_Ypolog2, COMBO_Ypolog1, CHK_Ypolog3, CHK_Ypolog4, COMBO_Ypolog2, COMBO_Ypolog3, COMBO_Ypolog4, BTN_Ypologismos_Kostous, BTN_Save_To_Peg, BTN_Remove_Record, BarStaticItem3, BarStaticItem4, LUE_Kin_Eisagwghs, LUE_Kin_Eksagwghs, BTN_Edit_Record})
        RibbonControl1.Location = New System.Drawing.Point(0, 0)
        RibbonControl1.MaxItemId = 236
        RibbonControl1.Name = "RibbonControl1"
        RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {RibbonPage1, RibbonPage3, RibbonPage2})
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Refresh)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Restore_Layout, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_XLSX, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_PDF)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_DOCX)
        RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {REP_DT_Hm_Apo, REP_DT_Hm_Ews, RepositoryItemRadioGroup1, REP_LUE_Row_Filter, REP_CHK_Promhtheytes, REP_CHK_Typoi_Eidwn, REP_CHK_Omades_Eidwn, REP_CHK_YpoOmades_Eidwn, REP_CHK_Kataskeyastes, RepositoryItemRadioGroup2, RepositoryItemLookUpEdit1, RepositoryItemSpinEdit1, RepositoryItemTextEdit1, REP_COMBO_Ypolog1, REP_COMBO_Ypolog2, REP_COMBO_Ypolog3, REP_COMBO_Ypolog4, REP_LUE_Kin_Eisagwghs, REP_LUE_Kin_Eksagwghs})
        RibbonControl1.Size = New System.Drawing.Size(1660, 150)
        ' BTN_Refresh
        BTN_Refresh.Caption = "Ανανέωση Λίστας"
        BTN_Refresh.Id = 3
        BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Refresh.LargeWidth = 80
        BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & vbCrLf & vbCrLf & "<color=Teal>Ανανεώνει τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης " &
    "που έχετε ορίσει.<color>" & vbCrLf
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        BTN_Refresh.SuperTip = SuperToolTip1
        ' BTN_Export_PDF
        BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        BTN_Export_PDF.Id = 5
        BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        BTN_Export_PDF.SuperTip = SuperToolTip2
        ' BTN_Export_XLSX
        BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        BTN_Export_XLSX.Id = 6
        BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        BTN_Export_XLSX.SuperTip = SuperToolTip3
        ' BarStaticItem1
        BarStaticItem1.Caption = "Ημερομηνία Από:"
        BarStaticItem1.Id = 16
        BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        BarStaticItem1.Name = "BarStaticItem1"
        BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ' BarStaticItem2
        BarStaticItem2.Caption = "Ημερομηνία Έως:"
        BarStaticItem2.Id = 17
        BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        BarStaticItem2.Name = "BarStaticItem2"
        BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ' DT_Hm_Apo
        DT_Hm_Apo.Edit = REP_DT_Hm_Apo
        DT_Hm_Apo.EditWidth = 80
        DT_Hm_Apo.Id = 19
        DT_Hm_Apo.Name = "DT_Hm_Apo"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Εύρος ημερομηνιών (Από)"
        ToolTipItem4.Text = "Επιλογή παλαιότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        DT_Hm_Apo.SuperTip = SuperToolTip4
        ' REP_DT_Hm_Apo
        REP_DT_Hm_Apo.AutoHeight = False
        REP_DT_Hm_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_DT_Hm_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_DT_Hm_Apo.Name = "REP_DT_Hm_Apo"
        ' DT_Hm_Ews
        DT_Hm_Ews.Edit = REP_DT_Hm_Ews
        DT_Hm_Ews.EditWidth = 80
        DT_Hm_Ews.Id = 20
        DT_Hm_Ews.Name = "DT_Hm_Ews"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Εύρος ημερομηνιών (Έως)"
        ToolTipItem5.Text = "Επιλογή νεότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        DT_Hm_Ews.SuperTip = SuperToolTip5
        ' REP_DT_Hm_Ews
        REP_DT_Hm_Ews.AutoHeight = False
        REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
        ' BTN_Export_DOCX
        BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        BTN_Export_DOCX.Id = 35
        BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), System.Drawing.Image)
        BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        BTN_Export_DOCX.SuperTip = SuperToolTip6
        ' Chk_Show_Find
        Chk_Show_Find.Caption = "Αναζήτηση"
        Chk_Show_Find.Id = 48
        Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Chk_Show_Find.LargeWidth = 60
        Chk_Show_Find.Name = "Chk_Show_Find"
        Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Chk_Show_Find.SuperTip = SuperToolTip7
        ' Chk_Show_Row_Filters
        Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Chk_Show_Row_Filters.Id = 49
        Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Chk_Show_Row_Filters.LargeWidth = 60
        Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Chk_Show_Row_Filters.SuperTip = SuperToolTip8
        ' BTN_Mail_PDF
        BTN_Mail_PDF.Caption = "Αποστολή Αρχείου PDF"
        BTN_Mail_PDF.Id = 85
        BTN_Mail_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.Image"), System.Drawing.Image)
        BTN_Mail_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Mail_PDF.Name = "BTN_Mail_PDF"
        ' BTN_Mail_XLS
        BTN_Mail_XLS.Caption = "Αποστολή Αρχείου XLS"
        BTN_Mail_XLS.Enabled = False
        BTN_Mail_XLS.Id = 86
        BTN_Mail_XLS.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.Image"), System.Drawing.Image)
        BTN_Mail_XLS.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Mail_XLS.Name = "BTN_Mail_XLS"
        ' Find_Type
        Find_Type.Caption = "BarEditItem2"
        Find_Type.Edit = RepositoryItemRadioGroup1
        Find_Type.EditValue = "1"
        Find_Type.EditWidth = 90
        Find_Type.Id = 92
        Find_Type.Name = "Find_Type"
        Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Find_Type.SuperTip = SuperToolTip9
        Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' RepositoryItemRadioGroup1
        RepositoryItemRadioGroup1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        RepositoryItemRadioGroup1.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        ' BTN_Restore_Layout
        BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        BTN_Restore_Layout.Id = 95
        BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        BTN_Restore_Layout.SuperTip = SuperToolTip10
        ' BTN_Save_Filter
        BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        BTN_Save_Filter.Id = 105
        BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        BTN_Save_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Save_Filter.Name = "BTN_Save_Filter"
        BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' BTN_Delete_Filter
        BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        BTN_Delete_Filter.Id = 106
        BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        BTN_Delete_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' BarButtonItem5
        BarButtonItem5.Caption = "BarButtonItem5"
        BarButtonItem5.Id = 107
        BarButtonItem5.Name = "BarButtonItem5"
        ' LUE_Row_Filter
        LUE_Row_Filter.Edit = REP_LUE_Row_Filter
        LUE_Row_Filter.EditWidth = 165
        LUE_Row_Filter.Id = 108
        LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<col" &
    "or>"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        LUE_Row_Filter.SuperTip = SuperToolTip11
        LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' REP_LUE_Row_Filter
        REP_LUE_Row_Filter.AutoHeight = False
        REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        ' BarStaticItem6
        BarStaticItem6.Id = 116
        BarStaticItem6.Name = "BarStaticItem6"
        ' BarStaticItem9
        BarStaticItem9.Id = 123
        BarStaticItem9.Name = "BarStaticItem9"
        ' BarStaticItem10
        BarStaticItem10.Id = 124
        BarStaticItem10.Name = "BarStaticItem10"
        ' Pull_Down_Menu_Filters
        Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Pull_Down_Menu_Filters.Id = 125
        Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(BTN_Rename_Filter)})
        Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Pull_Down_Menu_Filters.SuperTip = SuperToolTip12
        Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' BTN_Update_Filter
        BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        BTN_Update_Filter.Id = 126
        BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        BTN_Update_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Update_Filter.Name = "BTN_Update_Filter"
        ' BTN_Rename_Filter
        BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        BTN_Rename_Filter.Id = 127
        BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        BTN_Rename_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        ' BarEditItem2
        BarEditItem2.Caption = "BarEditItem2"
        BarEditItem2.Edit = RepositoryItemSpinEdit1
        BarEditItem2.Id = 141
        BarEditItem2.Name = "BarEditItem2"
        ' RepositoryItemSpinEdit1
        RepositoryItemSpinEdit1.AutoHeight = False
        RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        ' BTN_Layout_Save
        BTN_Layout_Save.Caption = "Αποθήκευση Layout"
        BTN_Layout_Save.Id = 142
        BTN_Layout_Save.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Save.ImageOptions.Image"), System.Drawing.Image)
        BTN_Layout_Save.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Save.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Layout_Save.Name = "BTN_Layout_Save"
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Αποθήκευση Layout"
        ToolTipItem13.Text = "Αποθηκεύει τις ρυθμίσεις προβολής του χρήστη."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        BTN_Layout_Save.SuperTip = SuperToolTip13
        ' BTN_Add_Record
        BTN_Add_Record.Caption = "Προσθήκη"
        BTN_Add_Record.Id = 217
        BTN_Add_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Record.ImageOptions.Image"), System.Drawing.Image)
        BTN_Add_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Add_Record.Name = "BTN_Add_Record"
        BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem14.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem14.Text = resources.GetString("ToolTipItem14.Text")
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 500
        BTN_Add_Record.SuperTip = SuperToolTip14
        ' BTN_Apografh_Start
        BTN_Apografh_Start.Caption = "Απογραφή Ειδών Λίστας"
        BTN_Apografh_Start.Id = 218
        BTN_Apografh_Start.ImageOptions.Image = My.Resources.Resources.cube_16x16
        BTN_Apografh_Start.ImageOptions.LargeImage = My.Resources.Resources.cube_32x32
        BTN_Apografh_Start.LargeWidth = 80
        BTN_Apografh_Start.Name = "BTN_Apografh_Start"
        ToolTipTitleItem15.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem15.Text = resources.GetString("ToolTipItem15.Text")
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 500
        BTN_Apografh_Start.SuperTip = SuperToolTip15
        ' CHK_Ypolog1
        CHK_Ypolog1.Caption = "Υπολογισμός Α:"
        CHK_Ypolog1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_Ypolog1.Id = 219
        CHK_Ypolog1.Name = "CHK_Ypolog1"
        ' CHK_Ypolog2
        CHK_Ypolog2.Caption = "Υπολογισμός Β:"
        CHK_Ypolog2.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_Ypolog2.Enabled = False
        CHK_Ypolog2.Id = 220
        CHK_Ypolog2.Name = "CHK_Ypolog2"
        ' COMBO_Ypolog1
        COMBO_Ypolog1.Edit = REP_COMBO_Ypolog1
        COMBO_Ypolog1.EditWidth = 280
        COMBO_Ypolog1.Enabled = False
        COMBO_Ypolog1.Id = 221
        COMBO_Ypolog1.Name = "COMBO_Ypolog1"
        ' REP_COMBO_Ypolog1
        REP_COMBO_Ypolog1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        REP_COMBO_Ypolog1.AutoHeight = False
        REP_COMBO_Ypolog1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_COMBO_Ypolog1.Items.AddRange(New Object() {"Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)", "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)", "Τιμή Αγοράς (Από Ιδιότητες Είδους)", "Τιμή Κόστους (Από Ιδιότητες Είδους)"})
        REP_COMBO_Ypolog1.Name = "REP_COMBO_Ypolog1"
        REP_COMBO_Ypolog1.NullText = "[Δεν έχετε επιλέξει μέθοδο...]"
        REP_COMBO_Ypolog1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' CHK_Ypolog3
        CHK_Ypolog3.Caption = "Υπολογισμός Γ:"
        CHK_Ypolog3.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_Ypolog3.Enabled = False
        CHK_Ypolog3.Id = 222
        CHK_Ypolog3.Name = "CHK_Ypolog3"
        ' CHK_Ypolog4
        CHK_Ypolog4.Caption = "Υπολογισμός Δ:"
        CHK_Ypolog4.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_Ypolog4.Enabled = False
        CHK_Ypolog4.Id = 223
        CHK_Ypolog4.Name = "CHK_Ypolog4"
        ' COMBO_Ypolog2
        COMBO_Ypolog2.Edit = REP_COMBO_Ypolog2
        COMBO_Ypolog2.EditWidth = 280
        COMBO_Ypolog2.Enabled = False
        COMBO_Ypolog2.Id = 224
        COMBO_Ypolog2.Name = "COMBO_Ypolog2"
        ' REP_COMBO_Ypolog2
        REP_COMBO_Ypolog2.AutoHeight = False
        REP_COMBO_Ypolog2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_COMBO_Ypolog2.Items.AddRange(New Object() {"Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)", "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)", "Τιμή Αγοράς (Από Ιδιότητες Είδους)", "Τιμή Κόστους (Από Ιδιότητες Είδους)"})
        REP_COMBO_Ypolog2.Name = "REP_COMBO_Ypolog2"
        REP_COMBO_Ypolog2.NullText = "[Δεν έχετε επιλέξει μέθοδο...]"
        REP_COMBO_Ypolog2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' COMBO_Ypolog3
        COMBO_Ypolog3.Edit = REP_COMBO_Ypolog3
        COMBO_Ypolog3.EditWidth = 280
        COMBO_Ypolog3.Enabled = False
        COMBO_Ypolog3.Id = 225
        COMBO_Ypolog3.Name = "COMBO_Ypolog3"
        ' REP_COMBO_Ypolog3
        REP_COMBO_Ypolog3.AutoHeight = False
        REP_COMBO_Ypolog3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_COMBO_Ypolog3.Items.AddRange(New Object() {"Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)", "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)", "Τιμή Αγοράς (Από Ιδιότητες Είδους)", "Τιμή Κόστους (Από Ιδιότητες Είδους)"})
        REP_COMBO_Ypolog3.Name = "REP_COMBO_Ypolog3"
        REP_COMBO_Ypolog3.NullText = "[Δεν έχετε επιλέξει μέθοδο...]"
        REP_COMBO_Ypolog3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' COMBO_Ypolog4
        COMBO_Ypolog4.Edit = REP_COMBO_Ypolog4
        COMBO_Ypolog4.EditWidth = 280
        COMBO_Ypolog4.Enabled = False
        COMBO_Ypolog4.Id = 226
        COMBO_Ypolog4.Name = "COMBO_Ypolog4"
        ' REP_COMBO_Ypolog4
        REP_COMBO_Ypolog4.AutoHeight = False
        REP_COMBO_Ypolog4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_COMBO_Ypolog4.Items.AddRange(New Object() {"Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)", "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)", "Τιμή Αγοράς (Από Ιδιότητες Είδους)", "Τιμή Κόστους (Από Ιδιότητες Είδους)"})
        REP_COMBO_Ypolog4.Name = "REP_COMBO_Ypolog4"
        REP_COMBO_Ypolog4.NullText = "[Δεν έχετε επιλέξει μέθοδο...]"
        REP_COMBO_Ypolog4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' BTN_Ypologismos_Kostous
        BTN_Ypologismos_Kostous.Caption = "Υπολογισμός Κόστους"
        BTN_Ypologismos_Kostous.Id = 227
        BTN_Ypologismos_Kostous.ImageOptions.Image = CType(resources.GetObject("BTN_Ypologismos_Kostous.ImageOptions.Image"), System.Drawing.Image)
        BTN_Ypologismos_Kostous.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Ypologismos_Kostous.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Ypologismos_Kostous.Name = "BTN_Ypologismos_Kostous"
        ToolTipTitleItem16.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem16.Text = "Info"
        ToolTipItem16.Text = resources.GetString("ToolTipItem16.Text")
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.MaxWidth = 500
        BTN_Ypologismos_Kostous.SuperTip = SuperToolTip16
        ' BTN_Save_To_Peg
        BTN_Save_To_Peg.Caption = "Ολοκλήρωση / Καταχώρηση Κινήσεων στο ERP"
        BTN_Save_To_Peg.Id = 229
        BTN_Save_To_Peg.ImageOptions.Image = CType(resources.GetObject("BTN_Save_To_Peg.ImageOptions.Image"), System.Drawing.Image)
        BTN_Save_To_Peg.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_To_Peg.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Save_To_Peg.Name = "BTN_Save_To_Peg"
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem17.Text = resources.GetString("ToolTipItem17.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 500
        BTN_Save_To_Peg.SuperTip = SuperToolTip17
        ' BTN_Remove_Record
        BTN_Remove_Record.Caption = "Διαγραφή"
        BTN_Remove_Record.Id = 230
        BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        BTN_Remove_Record.LargeWidth = 100
        BTN_Remove_Record.Name = "BTN_Remove_Record"
        BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' BarStaticItem3
        BarStaticItem3.Caption = "Κίνηση Αποθήκης Εισαγωγής Ποσότητας:"
        BarStaticItem3.Id = 231
        BarStaticItem3.Name = "BarStaticItem3"
        ' BarStaticItem4
        BarStaticItem4.Caption = "Κίνηση Αποθήκης Εξαγωγής Ποσότητας:"
        BarStaticItem4.Id = 232
        BarStaticItem4.Name = "BarStaticItem4"
        ' LUE_Kin_Eisagwghs
        LUE_Kin_Eisagwghs.Edit = REP_LUE_Kin_Eisagwghs
        LUE_Kin_Eisagwghs.EditWidth = 230
        LUE_Kin_Eisagwghs.Id = 233
        LUE_Kin_Eisagwghs.Name = "LUE_Kin_Eisagwghs"
        ' REP_LUE_Kin_Eisagwghs
        REP_LUE_Kin_Eisagwghs.AutoHeight = False
        REP_LUE_Kin_Eisagwghs.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_LUE_Kin_Eisagwghs.Name = "REP_LUE_Kin_Eisagwghs"
        REP_LUE_Kin_Eisagwghs.NullText = "[Δεν έχετε επιλέξει κίνηση...]"
        ' LUE_Kin_Eksagwghs
        LUE_Kin_Eksagwghs.Edit = REP_LUE_Kin_Eksagwghs
        LUE_Kin_Eksagwghs.EditWidth = 230
        LUE_Kin_Eksagwghs.Id = 234
        LUE_Kin_Eksagwghs.Name = "LUE_Kin_Eksagwghs"
        ' REP_LUE_Kin_Eksagwghs
        REP_LUE_Kin_Eksagwghs.AutoHeight = False
        REP_LUE_Kin_Eksagwghs.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_LUE_Kin_Eksagwghs.Name = "REP_LUE_Kin_Eksagwghs"
        REP_LUE_Kin_Eksagwghs.NullText = "[Δεν έχετε επιλέξει κίνηση...]"
        ' BTN_Edit_Record
        BTN_Edit_Record.Caption = "Διαχείριση"
        BTN_Edit_Record.Id = 235
        BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        BTN_Edit_Record.Name = "BTN_Edit_Record"
        ' RibbonPage1
        RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup1, RibbonPageGroup6, RibbonPageGroup4, Επι})
        RibbonPage1.Name = "RibbonPage1"
        RibbonPage1.Text = "Αναζήτηση"
        ' RibbonPageGroup1
        RibbonPageGroup1.ItemLinks.Add(BTN_Refresh)
        RibbonPageGroup1.Name = "RibbonPageGroup1"
        ' RibbonPageGroup6
        RibbonPageGroup6.AllowTextClipping = False
        RibbonPageGroup6.ItemLinks.Add(BTN_Add_Record)
        RibbonPageGroup6.ItemLinks.Add(BTN_Edit_Record)
        RibbonPageGroup6.ItemLinks.Add(BTN_Remove_Record)
        RibbonPageGroup6.Name = "RibbonPageGroup6"
        RibbonPageGroup6.Text = "Διαχείριση Εγγραφών"
        ' RibbonPageGroup4
        RibbonPageGroup4.ItemLinks.Add(BTN_Apografh_Start)
        RibbonPageGroup4.Name = "RibbonPageGroup4"
        RibbonPageGroup4.Text = "Ενέργειες"
        ' Επι
        Επι.ItemLinks.Add(Chk_Show_Find)
        Επι.ItemLinks.Add(Find_Type)
        Επι.ItemLinks.Add(Chk_Show_Row_Filters)
        Επι.ItemLinks.Add(LUE_Row_Filter)
        Επι.ItemLinks.Add(Pull_Down_Menu_Filters)
        Επι.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Επι.Name = "Επι"
        Επι.Text = "Επιλογές Φίλτρων"
        ' RibbonPage3
        RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup3, RibbonPageGroup7})
        RibbonPage3.Name = "RibbonPage3"
        RibbonPage3.Text = "Υπολογισμοί / Ρυθμίσεις"
        ' RibbonPageGroup3
        RibbonPageGroup3.ItemLinks.Add(CHK_Ypolog1)
        RibbonPageGroup3.ItemLinks.Add(CHK_Ypolog2)
        RibbonPageGroup3.ItemLinks.Add(COMBO_Ypolog1)
        RibbonPageGroup3.ItemLinks.Add(COMBO_Ypolog2)
        RibbonPageGroup3.ItemLinks.Add(CHK_Ypolog3)
        RibbonPageGroup3.ItemLinks.Add(CHK_Ypolog4)
        RibbonPageGroup3.ItemLinks.Add(COMBO_Ypolog3)
        RibbonPageGroup3.ItemLinks.Add(COMBO_Ypolog4)
        RibbonPageGroup3.ItemLinks.Add(BTN_Ypologismos_Kostous)
        RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        RibbonPageGroup3.Name = "RibbonPageGroup3"
        RibbonPageGroup3.Text = "Μέθοδοι Υπολογισμού Κόστους Ειδών"
        ' RibbonPageGroup7
        RibbonPageGroup7.ItemLinks.Add(BarStaticItem3)
        RibbonPageGroup7.ItemLinks.Add(BarStaticItem4)
        RibbonPageGroup7.ItemLinks.Add(LUE_Kin_Eisagwghs)
        RibbonPageGroup7.ItemLinks.Add(LUE_Kin_Eksagwghs)
        RibbonPageGroup7.ItemLinks.Add(BTN_Save_To_Peg)
        RibbonPageGroup7.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        RibbonPageGroup7.Name = "RibbonPageGroup7"
        RibbonPageGroup7.Text = "Ρυθμίσεις Κωδικών Κίνησης Αποθήκης"
        ' RibbonPage2
        RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup2})
        RibbonPage2.Name = "RibbonPage2"
        RibbonPage2.Text = "Εξαγωγή Λίστας"
        ' RibbonPageGroup2
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_XLSX)
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_PDF)
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_DOCX)
        RibbonPageGroup2.Name = "RibbonPageGroup2"
        ' REP_CHK_Promhtheytes
        REP_CHK_Promhtheytes.AutoHeight = False
        REP_CHK_Promhtheytes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_CHK_Promhtheytes.Name = "REP_CHK_Promhtheytes"
        ' REP_CHK_Typoi_Eidwn
        REP_CHK_Typoi_Eidwn.AutoHeight = False
        REP_CHK_Typoi_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_CHK_Typoi_Eidwn.DropDownRows = 15
        REP_CHK_Typoi_Eidwn.Name = "REP_CHK_Typoi_Eidwn"
        REP_CHK_Typoi_Eidwn.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        ' REP_CHK_Omades_Eidwn
        REP_CHK_Omades_Eidwn.AutoHeight = False
        REP_CHK_Omades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_CHK_Omades_Eidwn.Name = "REP_CHK_Omades_Eidwn"
        ' REP_CHK_YpoOmades_Eidwn
        REP_CHK_YpoOmades_Eidwn.AutoHeight = False
        REP_CHK_YpoOmades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_CHK_YpoOmades_Eidwn.Name = "REP_CHK_YpoOmades_Eidwn"
        ' REP_CHK_Kataskeyastes
        REP_CHK_Kataskeyastes.AutoHeight = False
        REP_CHK_Kataskeyastes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_CHK_Kataskeyastes.Name = "REP_CHK_Kataskeyastes"
        ' RepositoryItemRadioGroup2
        RepositoryItemRadioGroup2.Columns = 1
        RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Όλα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Ανενεργά")})
        RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        ' RepositoryItemLookUpEdit1
        RepositoryItemLookUpEdit1.AutoHeight = False
        RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        ' RepositoryItemTextEdit1
        RepositoryItemTextEdit1.AutoHeight = False
        RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        RepositoryItemTextEdit1.ReadOnly = True
        ' PopupControlContainer1
        DefaultToolTipController1.SetAllowHtmlText(PopupControlContainer1, DevExpress.Utils.DefaultBoolean.[Default])
        PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PopupControlContainer1.Location = New System.Drawing.Point(0, 0)
        PopupControlContainer1.Name = "PopupControlContainer1"
        PopupControlContainer1.Ribbon = RibbonControl1
        PopupControlContainer1.Size = New System.Drawing.Size(250, 130)
        PopupControlContainer1.TabIndex = 4
        PopupControlContainer1.Visible = False
        ' RepositoryItemTimeEdit1
        RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        ' RepositoryItemLookUpEdit3
        RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        RepositoryItemLookUpEdit3.NullText = ""
        RepositoryItemLookUpEdit3.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        RepositoryItemLookUpEdit3.PopupSizeable = False
        RepositoryItemLookUpEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        ' RibbonPageGroup5
        RibbonPageGroup5.ItemLinks.Add(BTN_Refresh)
        RibbonPageGroup5.Name = "RibbonPageGroup5"
        RibbonPageGroup5.Text = "RibbonPageGroup5"
        ' SplitContainerControl1
        SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainerControl1.Location = New System.Drawing.Point(0, 150)
        SplitContainerControl1.Name = "SplitContainerControl1"
        ' SplitContainerControl1.Panel1
        SplitContainerControl1.Panel1.Controls.Add(Grid_List)
        SplitContainerControl1.Panel1.Text = "Panel1"
        ' SplitContainerControl1.Panel2
        SplitContainerControl1.Panel2.Text = "Panel2"
        SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        SplitContainerControl1.Size = New System.Drawing.Size(1660, 564)
        SplitContainerControl1.SplitterPosition = 415
        SplitContainerControl1.TabIndex = 5
        SplitContainerControl1.ToolTipController = DefaultToolTipController1.DefaultController
        ' DefaultToolTipController1
        DefaultToolTipController1.DefaultController.AllowHtmlText = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = Color.FromArgb(CByte(255), CByte(224), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        DefaultToolTipController1.DefaultController.Rounded = True
        DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        ' Apografh_Apothikhs
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1660, 714)
        Controls.Add(SplitContainerControl1)
        Controls.Add(RibbonControl1)
        Controls.Add(PopupControlContainer1)
        FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        IconOptions.Image = CType(resources.GetObject("Apografh_Apothikhs.IconOptions.Image"), System.Drawing.Image)
        IconOptions.LargeImage = CType(resources.GetObject("Apografh_Apothikhs.IconOptions.LargeImage"), System.Drawing.Image)
        Name = "Apografh_Apothikhs"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Λίστες Απογραφής Ειδών Αποθήκης"
        CType(Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_COMBO_Ypolog1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_COMBO_Ypolog2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_COMBO_Ypolog3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_COMBO_Ypolog4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_LUE_Kin_Eisagwghs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_LUE_Kin_Eksagwghs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_CHK_Promhtheytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_CHK_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_CHK_Kataskeyastes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
