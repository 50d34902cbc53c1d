Partial Class Kartela_pelath
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Kartela_pelath))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        GV_Kartela_Synoptikh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Grid_List = New DevExpress.XtraGrid.GridControl()
        GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        BTN_Print = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        CHK_View_Timologia = New DevExpress.XtraBars.BarCheckItem()
        CHK_View_Deltia_Apostolhs = New DevExpress.XtraBars.BarCheckItem()
        CHK_View_Apodeikseis = New DevExpress.XtraBars.BarCheckItem()
        CHK_View_Loipes_Kinhseis = New DevExpress.XtraBars.BarCheckItem()
        Combo_Epwnymia = New DevExpress.XtraBars.BarEditItem()
        REP_Combo_Epwnymia = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Combo_Date_Apo = New DevExpress.XtraBars.BarEditItem()
        REP_Combo_Date_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Combo_Date_Ews = New DevExpress.XtraBars.BarEditItem()
        REP_Combo_Date_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        CHK_View_Ypoloipo_Apo_Metafora = New DevExpress.XtraBars.BarCheckItem()
        BTN_Preview = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        BTN_Mail = New DevExpress.XtraBars.BarButtonItem()
        PopupMenu_Email = New DevExpress.XtraBars.PopupMenu(components)
        BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        BTN_SMS = New DevExpress.XtraBars.BarButtonItem()
        Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        PopupMenu_Analyze = New DevExpress.XtraBars.PopupMenu(components)
        BarStaticItem15 = New DevExpress.XtraBars.BarStaticItem()
        BTN_Viber = New DevExpress.XtraBars.BarButtonItem()
        Find_Type = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        RDG_Provolh = New DevExpress.XtraBars.BarEditItem()
        REP_RDG_Provolh = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        BTN_Results = New DevExpress.XtraBars.BarButtonItem()
        BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        RepositoryItemTokenEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTokenEdit()
        RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        RepItem_LookupEdit_Combo_Date_Apo_UP = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        RepositoryItemDateEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        RepositoryItemTokenEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTokenEdit()
        REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(components)
        RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        StatusStrip1 = New Windows.Forms.StatusStrip()
        ToolStripStatusLabel1 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Tropos_Eisprakshs = New Windows.Forms.ToolStripStatusLabel()
        ToolStripStatusLabel3 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Orio_Pistwshs_Poso = New Windows.Forms.ToolStripStatusLabel()
        ToolStripStatusLabel6 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Orio_Pistwshs_Hmeres = New Windows.Forms.ToolStripStatusLabel()
        ToolStripStatusLabel2 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Ypoloipo_Apo_Metafora = New Windows.Forms.ToolStripStatusLabel()
        ToolStripStatusLabel5 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Ypoloipo_Periodou = New Windows.Forms.ToolStripStatusLabel()
        ToolStripStatusLabel4 = New Windows.Forms.ToolStripStatusLabel()
        TLS_Item_Ypoloipo_Synoliko = New Windows.Forms.ToolStripStatusLabel()
        RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(components)
        SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(GV_Kartela_Synoptikh, ComponentModel.ISupportInitialize).BeginInit()
        CType(Grid_List, ComponentModel.ISupportInitialize).BeginInit()
        CType(GV_List, ComponentModel.ISupportInitialize).BeginInit()
        CType(RibbonControl1, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_Combo_Epwnymia, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_Combo_Date_Apo, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_Combo_Date_Apo.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_Combo_Date_Ews, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_Combo_Date_Ews.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(PopupMenu_Email, ComponentModel.ISupportInitialize).BeginInit()
        CType(PopupMenu_Analyze, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemRadioGroup1, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_RDG_Provolh, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit1.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit2.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemLookUpEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit3, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit3.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTokenEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemComboBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepItem_LookupEdit_Combo_Date_Apo_UP, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit6, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit6.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit7, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemDateEdit7.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemLookUpEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCheckEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCheckEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCheckEdit3, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCheckEdit4, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCheckEdit5, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTokenEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_LUE_Row_Filter, ComponentModel.ISupportInitialize).BeginInit()
        CType(PopupControlContainer1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTimeEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemLookUpEdit3, ComponentModel.ISupportInitialize).BeginInit()
        StatusStrip1.SuspendLayout()
        CType(SplitContainerControl1, ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainerControl1.Panel1, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.Panel1.SuspendLayout()
        CType(SplitContainerControl1.Panel2, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.SuspendLayout()
        SuspendLayout()
        '
        ' GV_Kartela_Synoptikh
        '
        GV_Kartela_Synoptikh.DetailHeight = 512
        GV_Kartela_Synoptikh.GridControl = Grid_List
        GV_Kartela_Synoptikh.Name = "GV_Kartela_Synoptikh"
        GV_Kartela_Synoptikh.OptionsEditForm.PopupEditFormWidth = 1200
        '
        ' Grid_List
        '
        Grid_List.Dock = DockStyle.Fill
        Grid_List.EmbeddedNavigator.Margin = New Padding(4, 4, 4, 4)
        Grid_List.Location = New Point(0, 0)
        Grid_List.MainView = GV_List
        Grid_List.Margin = New Padding(4, 4, 4, 4)
        Grid_List.Name = "Grid_List"
        Grid_List.Size = New Size(2826, 657)
        Grid_List.TabIndex = 0
        Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {GV_List, GV_Kartela_Synoptikh})
        '
        ' GV_List
        '
        GV_List.DetailHeight = 512
        GV_List.GridControl = Grid_List
        GV_List.Name = "GV_List"
        GV_List.OptionsEditForm.PopupEditFormWidth = 1200
        GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        ' RibbonControl1
        '
        RibbonControl1.EmptyAreaImageOptions.ImagePadding = New Padding(45, 44, 45, 44)
        RibbonControl1.ExpandCollapseItem.Id = 0
        RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {RibbonControl1.ExpandCollapseItem, BTN_Refresh, BTN_Print, BTN_Export_PDF, BTN_Export_XLSX, CHK_View_Timologia, CHK_View_Deltia_Apostolhs, CHK_View_Apodeikseis, CHK_View_Loipes_Kinhseis, Combo_Epwnymia, BarStaticItem1, BarStaticItem2, BarStaticItem3, Combo_Date_Apo, Combo_Date_Ews, CHK_View_Ypoloipo_Apo_Metafora, BTN_Preview, BTN_Export_DOCX, BTN_Mail, BTN_SMS, Chk_Show_Find, Chk_Show_Row_Filters, BTN_Mail_PDF, BTN_Mail_XLS, BarButtonItem3, BarStaticItem15, BTN_Viber, Find_Type, RDG_Provolh, BTN_Results, BTN_Restore_Layout})
        RibbonControl1.Location = New Point(0, 0)
        RibbonControl1.Margin = New Padding(4, 4, 4, 4)
        RibbonControl1.MaxItemId = 98
        RibbonControl1.Name = "RibbonControl1"
        RibbonControl1.OptionsMenuMinWidth = 495
        RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {RibbonPage1, RibbonPage2})
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Refresh)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Restore_Layout, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_XLSX, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_PDF)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_DOCX)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Preview, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Print)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Mail)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_SMS)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Viber)
        RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemDateEdit1, RepositoryItemDateEdit2, REP_Combo_Epwnymia, RepositoryItemLookUpEdit2, RepositoryItemDateEdit3, REP_Combo_Date_Apo, REP_Combo_Date_Ews, RepositoryItemTokenEdit1, RepositoryItemComboBox1, RepItem_LookupEdit_Combo_Date_Apo_UP, RepositoryItemDateEdit6, RepositoryItemDateEdit7, RepositoryItemLookUpEdit1, RepositoryItemCheckEdit1, RepositoryItemCheckEdit2, RepositoryItemCheckEdit3, RepositoryItemCheckEdit4, RepositoryItemCheckEdit5, RepositoryItemTokenEdit2, RepositoryItemRadioGroup1, REP_RDG_Provolh, REP_LUE_Row_Filter})
        RibbonControl1.Size = New Size(2826, 219)
        '
        ' BTN_Refresh
        '
        BTN_Refresh.Caption = "Ανανέωση Λίστας"
        BTN_Refresh.Id = 3
        BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), Drawing.Image)
        BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Refresh.LargeWidth = 80
        BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & vbCrLf & vbCrLf & "<color=Teal>Ανανεώνει τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με" &
    " τις επιλογές αναζήτησης που έχετε ορίσει.<color>" & vbCrLf
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        BTN_Refresh.SuperTip = SuperToolTip1
        '
        ' BTN_Print
        '
        BTN_Print.Caption = "Εκτύπωση"
        BTN_Print.DropDownEnabled = False
        BTN_Print.Id = 4
        BTN_Print.ImageOptions.Image = CType(resources.GetObject("BTN_Print.ImageOptions.Image"), Drawing.Image)
        BTN_Print.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Print.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Print.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Control Or Keys.P), Keys))
        BTN_Print.LargeWidth = 60
        BTN_Print.Name = "BTN_Print"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), Drawing.Image)
        ToolTipTitleItem2.Text = "Εκτύπωση των αποτελεσμάτων μέσω της προεπιλεγμένης μακέτας (Ctrl+P)"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        BTN_Print.SuperTip = SuperToolTip2
        '
        ' BTN_Export_PDF
        '
        BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        BTN_Export_PDF.Id = 5
        BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), Drawing.Image)
        BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.True
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip3.Items.Add(ToolTipItem2)
        SuperToolTip3.MaxWidth = 500
        BTN_Export_PDF.SuperTip = SuperToolTip3
        '
        ' BTN_Export_XLSX
        '
        BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        BTN_Export_XLSX.Id = 6
        BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), Drawing.Image)
        BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip4.Items.Add(ToolTipItem3)
        SuperToolTip4.MaxWidth = 500
        BTN_Export_XLSX.SuperTip = SuperToolTip4
        '
        ' CHK_View_Timologia
        '
        CHK_View_Timologia.BindableChecked = True
        CHK_View_Timologia.Caption = "Παραστατικά Πωλήσεων"
        CHK_View_Timologia.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_View_Timologia.Checked = True
        CHK_View_Timologia.Id = 8
        CType(CHK_View_Timologia.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("CHK_View_Timologia.ImageOptions.Image"), Drawing.Image)
        CType(CHK_View_Timologia.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("CHK_View_Timologia.ImageOptions.LargeImage"), Drawing.Image)
        CHK_View_Timologia.ItemInMenuAppearance.Pressed.BackColor = Color.FromArgb(CByte(128), CByte(255), CByte(128))
        CHK_View_Timologia.ItemInMenuAppearance.Pressed.Options.UseBackColor = True
        CHK_View_Timologia.LargeWidth = 100
        CHK_View_Timologia.Name = "CHK_View_Timologia"
        CHK_View_Timologia.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        CHK_View_Timologia.SmallWithTextWidth = 190
        '
        ' CHK_View_Deltia_Apostolhs
        '
        CHK_View_Deltia_Apostolhs.BindableChecked = True
        CHK_View_Deltia_Apostolhs.Caption = "Παραστατικά Αποστολών"
        CHK_View_Deltia_Apostolhs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_View_Deltia_Apostolhs.Checked = True
        CHK_View_Deltia_Apostolhs.Id = 9
        CType(CHK_View_Deltia_Apostolhs.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("CHK_View_Deltia_Apostolhs.ImageOptions.Image"), Drawing.Image)
        CType(CHK_View_Deltia_Apostolhs.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("CHK_View_Deltia_Apostolhs.ImageOptions.LargeImage"), Drawing.Image)
        CHK_View_Deltia_Apostolhs.LargeWidth = 100
        CHK_View_Deltia_Apostolhs.Name = "CHK_View_Deltia_Apostolhs"
        CHK_View_Deltia_Apostolhs.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        CHK_View_Deltia_Apostolhs.SmallWithTextWidth = 210
        '
        ' CHK_View_Apodeikseis
        '
        CHK_View_Apodeikseis.BindableChecked = True
        CHK_View_Apodeikseis.Caption = "Παραστατικά Εισπράξεων"
        CHK_View_Apodeikseis.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_View_Apodeikseis.Checked = True
        CHK_View_Apodeikseis.Id = 10
        CType(CHK_View_Apodeikseis.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("CHK_View_Apodeikseis.ImageOptions.Image"), Drawing.Image)
        CType(CHK_View_Apodeikseis.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("CHK_View_Apodeikseis.ImageOptions.LargeImage"), Drawing.Image)
        CHK_View_Apodeikseis.LargeWidth = 100
        CHK_View_Apodeikseis.Name = "CHK_View_Apodeikseis"
        CHK_View_Apodeikseis.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        CHK_View_Apodeikseis.SmallWithTextWidth = 190
        '
        ' CHK_View_Loipes_Kinhseis
        '
        CHK_View_Loipes_Kinhseis.BindableChecked = True
        CHK_View_Loipes_Kinhseis.Caption = "Λοιπές Κινήσεις"
        CHK_View_Loipes_Kinhseis.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_View_Loipes_Kinhseis.Checked = True
        CHK_View_Loipes_Kinhseis.Id = 11
        CType(CHK_View_Loipes_Kinhseis.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("CHK_View_Loipes_Kinhseis.ImageOptions.Image"), Drawing.Image)
        CType(CHK_View_Loipes_Kinhseis.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("CHK_View_Loipes_Kinhseis.ImageOptions.LargeImage"), Drawing.Image)
        CHK_View_Loipes_Kinhseis.LargeWidth = 100
        CHK_View_Loipes_Kinhseis.Name = "CHK_View_Loipes_Kinhseis"
        CHK_View_Loipes_Kinhseis.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        CHK_View_Loipes_Kinhseis.SmallWithTextWidth = 190
        '
        ' Combo_Epwnymia
        '
        Combo_Epwnymia.Edit = REP_Combo_Epwnymia
        Combo_Epwnymia.EditValue = ""
        Combo_Epwnymia.EditWidth = 240
        Combo_Epwnymia.Id = 12
        Combo_Epwnymia.Name = "Combo_Epwnymia"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), Drawing.Image)
        ToolTipTitleItem5.Text = "Επιλογή συναλλασσόμενου"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        Combo_Epwnymia.SuperTip = SuperToolTip5
        '
        ' REP_Combo_Epwnymia
        '
        REP_Combo_Epwnymia.AutoHeight = False
        REP_Combo_Epwnymia.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_Combo_Epwnymia.DropDownRows = 10
        REP_Combo_Epwnymia.Name = "REP_Combo_Epwnymia"
        REP_Combo_Epwnymia.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        REP_Combo_Epwnymia.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        ' BarStaticItem1
        '
        BarStaticItem1.Caption = "Ημερομηνία Από:"
        BarStaticItem1.Id = 16
        BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), Drawing.Image)
        BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), Drawing.Image)
        BarStaticItem1.Name = "BarStaticItem1"
        BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        ' BarStaticItem2
        '
        BarStaticItem2.Caption = "Ημερομηνία Έως:"
        BarStaticItem2.Id = 17
        BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), Drawing.Image)
        BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), Drawing.Image)
        BarStaticItem2.Name = "BarStaticItem2"
        BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        ' BarStaticItem3
        '
        BarStaticItem3.Caption = "Συναλλασσόμενος:"
        BarStaticItem3.Id = 18
        BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), Drawing.Image)
        BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), Drawing.Image)
        BarStaticItem3.Name = "BarStaticItem3"
        BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        ' Combo_Date_Apo
        '
        Combo_Date_Apo.Edit = REP_Combo_Date_Apo
        Combo_Date_Apo.EditWidth = 240
        Combo_Date_Apo.Id = 19
        Combo_Date_Apo.Name = "Combo_Date_Apo"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), Drawing.Image)
        ToolTipTitleItem6.Text = "Ορισμός αρχικής ημερομηνίας εύρεσης οικονομικών κινήσεων"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        Combo_Date_Apo.SuperTip = SuperToolTip6
        '
        ' REP_Combo_Date_Apo
        '
        REP_Combo_Date_Apo.AutoHeight = False
        REP_Combo_Date_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_Combo_Date_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_Combo_Date_Apo.Name = "REP_Combo_Date_Apo"
        '
        ' Combo_Date_Ews
        '
        Combo_Date_Ews.Edit = REP_Combo_Date_Ews
        Combo_Date_Ews.EditWidth = 240
        Combo_Date_Ews.Id = 20
        Combo_Date_Ews.Name = "Combo_Date_Ews"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), Drawing.Image)
        ToolTipTitleItem7.Text = "Ορισμός τελικής ημερομηνίας εύρεσης οικονομικών κινήσεων"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        Combo_Date_Ews.SuperTip = SuperToolTip7
        '
        ' REP_Combo_Date_Ews
        '
        REP_Combo_Date_Ews.AutoHeight = False
        REP_Combo_Date_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_Combo_Date_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_Combo_Date_Ews.Name = "REP_Combo_Date_Ews"
        '
        ' CHK_View_Ypoloipo_Apo_Metafora
        '
        CHK_View_Ypoloipo_Apo_Metafora.BindableChecked = True
        CHK_View_Ypoloipo_Apo_Metafora.Caption = "Υπόλοιπο (Από Μεταφορά)"
        CHK_View_Ypoloipo_Apo_Metafora.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CHK_View_Ypoloipo_Apo_Metafora.Checked = True
        CHK_View_Ypoloipo_Apo_Metafora.Id = 33
        CType(CHK_View_Ypoloipo_Apo_Metafora.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("CHK_View_Ypoloipo_Apo_Metafora.ImageOptions.Image"), Drawing.Image)
        CType(CHK_View_Ypoloipo_Apo_Metafora.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("CHK_View_Ypoloipo_Apo_Metafora.ImageOptions.LargeImage"), Drawing.Image)
        CHK_View_Ypoloipo_Apo_Metafora.LargeWidth = 100
        CHK_View_Ypoloipo_Apo_Metafora.Name = "CHK_View_Ypoloipo_Apo_Metafora"
        CHK_View_Ypoloipo_Apo_Metafora.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        CHK_View_Ypoloipo_Apo_Metafora.SmallWithTextWidth = 190
        '
        ' BTN_Preview
        '
        BTN_Preview.Caption = "Επισκόπηση"
        BTN_Preview.Id = 34
        BTN_Preview.ImageOptions.Image = CType(resources.GetObject("BTN_Preview.ImageOptions.Image"), Drawing.Image)
        BTN_Preview.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Preview.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Preview.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Control Or Keys.O), Keys))
        BTN_Preview.LargeWidth = 63
        BTN_Preview.Name = "BTN_Preview"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), Drawing.Image)
        ToolTipTitleItem8.Text = "Επισκόπηση των αποτελεσμάτων σύμφωνα με την μακέτα που έχετε ορίσει (Ctrl+O)"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        BTN_Preview.SuperTip = SuperToolTip8
        '
        ' BTN_Export_DOCX
        '
        BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        BTN_Export_DOCX.Id = 35
        BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), Drawing.Image)
        BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip9.Items.Add(ToolTipItem4)
        SuperToolTip9.MaxWidth = 500
        BTN_Export_DOCX.SuperTip = SuperToolTip9
        '
        ' BTN_Mail
        '
        BTN_Mail.ActAsDropDown = True
        BTN_Mail.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        BTN_Mail.Caption = "E-mail"
        BTN_Mail.DropDownControl = PopupMenu_Email
        BTN_Mail.Id = 37
        BTN_Mail.ImageOptions.Image = CType(resources.GetObject("BTN_Mail.ImageOptions.Image"), Drawing.Image)
        BTN_Mail.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Mail.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Control Or Keys.E), Keys))
        BTN_Mail.LargeWidth = 50
        BTN_Mail.Name = "BTN_Mail"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), Drawing.Image)
        ToolTipTitleItem10.Text = "Αποστολή των αποτελεσμάτων με Email. Επισύναψη της λίστα αποτελεσμάτων σε αρχείο PDF ή Excel (Συνοπτικό ή Αναλυτικό ανάλο" &
    "γα με τις επιλεγμένες μακέτες)"
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        BTN_Mail.SuperTip = SuperToolTip10
        '
        ' PopupMenu_Email
        '
        PopupMenu_Email.ItemLinks.Add(BTN_Mail_PDF)
        PopupMenu_Email.ItemLinks.Add(BTN_Mail_XLS)
        PopupMenu_Email.Name = "PopupMenu_Email"
        PopupMenu_Email.Ribbon = RibbonControl1
        '
        ' BTN_Mail_PDF
        '
        BTN_Mail_PDF.Caption = "Αποστολή Αρχείου PDF"
        BTN_Mail_PDF.Id = 85
        BTN_Mail_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.Image"), Drawing.Image)
        BTN_Mail_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_PDF.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Mail_PDF.Name = "BTN_Mail_PDF"
        '
        ' BTN_Mail_XLS
        '
        BTN_Mail_XLS.Caption = "Αποστολή Αρχείου XLS"
        BTN_Mail_XLS.Enabled = False
        BTN_Mail_XLS.Id = 86
        BTN_Mail_XLS.ImageOptions.Image = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.Image"), Drawing.Image)
        BTN_Mail_XLS.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mail_XLS.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Mail_XLS.Name = "BTN_Mail_XLS"
        '
        ' BTN_SMS
        '
        BTN_SMS.Caption = "SMS"
        BTN_SMS.Id = 38
        BTN_SMS.ImageOptions.Image = CType(resources.GetObject("BTN_SMS.ImageOptions.Image"), Drawing.Image)
        BTN_SMS.ImageOptions.LargeImage = CType(resources.GetObject("BTN_SMS.ImageOptions.LargeImage"), Drawing.Image)
        BTN_SMS.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Control Or Keys.S), Keys))
        BTN_SMS.LargeWidth = 50
        BTN_SMS.Name = "BTN_SMS"
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), Drawing.Image)
        ToolTipTitleItem11.Text = "Αποστολή Ενημερωτικού SMS"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        BTN_SMS.SuperTip = SuperToolTip11
        '
        ' Chk_Show_Find
        '
        Chk_Show_Find.Caption = "Αναζήτηση"
        Chk_Show_Find.Id = 48
        CType(Chk_Show_Find.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), Drawing.Image)
        CType(Chk_Show_Find.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), Drawing.Image)
        Chk_Show_Find.LargeWidth = 60
        Chk_Show_Find.Name = "Chk_Show_Find"
        Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip12.Items.Add(ToolTipItem5)
        SuperToolTip12.MaxWidth = 500
        Chk_Show_Find.SuperTip = SuperToolTip12
        '
        ' Chk_Show_Row_Filters
        '
        Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Chk_Show_Row_Filters.Enabled = False
        Chk_Show_Row_Filters.Id = 49
        CType(Chk_Show_Row_Filters.ImageOptions, DevExpress.XtraBars.BarItemImageOptions).LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), Drawing.Image)
        Chk_Show_Row_Filters.LargeWidth = 60
        Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip13.Items.Add(ToolTipItem6)
        SuperToolTip13.MaxWidth = 500
        Chk_Show_Row_Filters.SuperTip = SuperToolTip13
        '
        ' BarButtonItem3
        '
        BarButtonItem3.ActAsDropDown = True
        BarButtonItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        BarButtonItem3.Caption = "Ανάλυση"
        BarButtonItem3.DropDownControl = PopupMenu_Analyze
        BarButtonItem3.Id = 87
        BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), Drawing.Image)
        BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), Drawing.Image)
        BarButtonItem3.Name = "BarButtonItem3"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), Drawing.Image)
        ToolTipTitleItem14.Text = "Ορισμών των τύπων οικονομικών κινήσεων που συμμετέχουν στην αναζήτηση"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        BarButtonItem3.SuperTip = SuperToolTip14
        '
        ' PopupMenu_Analyze
        '
        PopupMenu_Analyze.ItemLinks.Add(CHK_View_Timologia)
        PopupMenu_Analyze.ItemLinks.Add(CHK_View_Apodeikseis)
        PopupMenu_Analyze.ItemLinks.Add(CHK_View_Deltia_Apostolhs)
        PopupMenu_Analyze.ItemLinks.Add(CHK_View_Loipes_Kinhseis)
        PopupMenu_Analyze.ItemLinks.Add(CHK_View_Ypoloipo_Apo_Metafora)
        PopupMenu_Analyze.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
        PopupMenu_Analyze.Name = "PopupMenu_Analyze"
        PopupMenu_Analyze.Ribbon = RibbonControl1
        '
        ' BarStaticItem15
        '
        BarStaticItem15.Caption = "Ανάλυση:"
        BarStaticItem15.Id = 90
        BarStaticItem15.ImageOptions.Image = CType(resources.GetObject("BarStaticItem15.ImageOptions.Image"), Drawing.Image)
        BarStaticItem15.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem15.ImageOptions.LargeImage"), Drawing.Image)
        BarStaticItem15.Name = "BarStaticItem15"
        BarStaticItem15.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        ' BTN_Viber
        '
        BTN_Viber.Caption = "Viber"
        BTN_Viber.Enabled = False
        BTN_Viber.Id = 91
        BTN_Viber.ImageOptions.Image = My.Resources.Resources.viber
        BTN_Viber.LargeWidth = 50
        BTN_Viber.Name = "BTN_Viber"
        BTN_Viber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), Drawing.Image)
        ToolTipTitleItem15.Text = "Η δυνατότητα βρίσκεται υπό κατασκευή"
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        BTN_Viber.SuperTip = SuperToolTip15
        '
        ' Find_Type
        '
        Find_Type.Caption = "BarEditItem2"
        Find_Type.Edit = RepositoryItemRadioGroup1
        Find_Type.EditValue = "1"
        Find_Type.EditWidth = 90
        Find_Type.Id = 92
        Find_Type.Name = "Find_Type"
        Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        ToolTipTitleItem16.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem16.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip16.Items.Add(ToolTipItem7)
        SuperToolTip16.MaxWidth = 500
        Find_Type.SuperTip = SuperToolTip16
        Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        ' RepositoryItemRadioGroup1
        '
        RepositoryItemRadioGroup1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        RepositoryItemRadioGroup1.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        ' RDG_Provolh
        '
        RDG_Provolh.Caption = "BarEditItem1"
        RDG_Provolh.Edit = REP_RDG_Provolh
        RDG_Provolh.EditValue = "Αναλυτική"
        RDG_Provolh.EditWidth = 130
        RDG_Provolh.Id = 93
        RDG_Provolh.Name = "RDG_Provolh"
        RDG_Provolh.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        ' REP_RDG_Provolh
        '
        REP_RDG_Provolh.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        REP_RDG_Provolh.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Αναλυτική", "Αναλυτική Προβολή"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Συνοπτική", "Συνοπτική Προβολή")})
        REP_RDG_Provolh.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        REP_RDG_Provolh.Name = "REP_RDG_Provolh"
        '
        ' BTN_Results
        '
        BTN_Results.Caption = "Ιστορικό Αποστολών"
        BTN_Results.Id = 94
        BTN_Results.ImageOptions.Image = CType(resources.GetObject("BTN_Results.ImageOptions.Image"), Drawing.Image)
        BTN_Results.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Results.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Results.Name = "BTN_Results"
        '
        ' BTN_Restore_Layout
        '
        BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        BTN_Restore_Layout.Id = 95
        BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), Drawing.Image)
        BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), Drawing.Image)
        BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip17.Items.Add(ToolTipItem8)
        SuperToolTip17.MaxWidth = 500
        BTN_Restore_Layout.SuperTip = SuperToolTip17
        '
        ' RibbonPage1
        '
        RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup1, RibbonPageGroup7, Επι, RibbonPageGroup6, RibbonPageGroup3})
        RibbonPage1.Name = "RibbonPage1"
        RibbonPage1.Text = "Επιλογές"
        '
        ' RibbonPageGroup1
        '
        RibbonPageGroup1.ItemLinks.Add(BTN_Refresh)
        RibbonPageGroup1.ItemLinks.Add(BarStaticItem1)
        RibbonPageGroup1.ItemLinks.Add(BarStaticItem2)
        RibbonPageGroup1.ItemLinks.Add(BarStaticItem3)
        RibbonPageGroup1.ItemLinks.Add(Combo_Date_Apo)
        RibbonPageGroup1.ItemLinks.Add(Combo_Date_Ews)
        RibbonPageGroup1.ItemLinks.Add(Combo_Epwnymia)
        RibbonPageGroup1.ItemLinks.Add(CHK_View_Timologia)
        RibbonPageGroup1.ItemLinks.Add(CHK_View_Deltia_Apostolhs)
        RibbonPageGroup1.ItemLinks.Add(CHK_View_Apodeikseis)
        RibbonPageGroup1.ItemLinks.Add(CHK_View_Loipes_Kinhseis)
        RibbonPageGroup1.ItemLinks.Add(CHK_View_Ypoloipo_Apo_Metafora)
        RibbonPageGroup1.Name = "RibbonPageGroup1"
        RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        RibbonPageGroup1.Text = "Επιλογές Αναζήτησης"
        '
        ' RibbonPageGroup7
        '
        RibbonPageGroup7.ItemLinks.Add(RDG_Provolh)
        RibbonPageGroup7.Name = "RibbonPageGroup7"
        RibbonPageGroup7.Text = "Επιλογές Προβολής"
        '
        ' Επι
        '
        Επι.ItemLinks.Add(Chk_Show_Find)
        Επι.ItemLinks.Add(Find_Type)
        Επι.ItemLinks.Add(Chk_Show_Row_Filters)
        Επι.Name = "Επι"
        Επι.Text = "Επιλογές Φίλτρων"
        '
        ' RibbonPageGroup6
        '
        RibbonPageGroup6.ItemLinks.Add(BTN_Preview)
        RibbonPageGroup6.ItemLinks.Add(BTN_Print)
        RibbonPageGroup6.ItemLinks.Add(BTN_Mail)
        RibbonPageGroup6.ItemLinks.Add(BTN_SMS)
        RibbonPageGroup6.ItemLinks.Add(BTN_Viber)
        RibbonPageGroup6.Name = "RibbonPageGroup6"
        RibbonPageGroup6.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        RibbonPageGroup6.Text = "Ενέργειες"
        '
        ' RibbonPageGroup3
        '
        RibbonPageGroup3.ItemLinks.Add(BTN_Results)
        RibbonPageGroup3.Name = "RibbonPageGroup3"
        '
        ' RibbonPage2
        '
        RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup2})
        RibbonPage2.Name = "RibbonPage2"
        RibbonPage2.Text = "Εξαγωγή Αποτελεσμάτων"
        '
        ' RibbonPageGroup2
        '
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_PDF)
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_XLSX)
        RibbonPageGroup2.ItemLinks.Add(BTN_Export_DOCX)
        RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        ' RepositoryItemDateEdit1
        '
        RepositoryItemDateEdit1.AutoHeight = False
        RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        ' RepositoryItemDateEdit2
        '
        RepositoryItemDateEdit2.AutoHeight = False
        RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        ' RepositoryItemLookUpEdit2
        '
        RepositoryItemLookUpEdit2.AutoHeight = False
        RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        '
        ' RepositoryItemDateEdit3
        '
        RepositoryItemDateEdit3.AutoHeight = False
        RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit3.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        '
        ' RepositoryItemTokenEdit1
        '
        RepositoryItemTokenEdit1.Name = "RepositoryItemTokenEdit1"
        '
        ' RepositoryItemComboBox1
        '
        RepositoryItemComboBox1.AutoHeight = False
        RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        ' RepItem_LookupEdit_Combo_Date_Apo_UP
        '
        RepItem_LookupEdit_Combo_Date_Apo_UP.AutoHeight = False
        RepItem_LookupEdit_Combo_Date_Apo_UP.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepItem_LookupEdit_Combo_Date_Apo_UP.Name = "RepItem_LookupEdit_Combo_Date_Apo_UP"
        '
        ' RepositoryItemDateEdit6
        '
        RepositoryItemDateEdit6.AutoHeight = False
        RepositoryItemDateEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit6.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit6.Name = "RepositoryItemDateEdit6"
        '
        ' RepositoryItemDateEdit7
        '
        RepositoryItemDateEdit7.AutoHeight = False
        RepositoryItemDateEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit7.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemDateEdit7.Name = "RepositoryItemDateEdit7"
        '
        ' RepositoryItemLookUpEdit1
        '
        RepositoryItemLookUpEdit1.AutoHeight = False
        RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        ' RepositoryItemCheckEdit1
        '
        RepositoryItemCheckEdit1.Appearance.BackColor = Drawing.Color.Tomato
        RepositoryItemCheckEdit1.Appearance.BorderColor = Color.FromArgb(CByte(192), CByte(0), CByte(192))
        RepositoryItemCheckEdit1.Appearance.Options.UseBackColor = True
        RepositoryItemCheckEdit1.Appearance.Options.UseBorderColor = True
        RepositoryItemCheckEdit1.Appearance.Options.UseImage = True
        RepositoryItemCheckEdit1.AutoHeight = False
        RepositoryItemCheckEdit1.Caption = "rrrrrr"
        RepositoryItemCheckEdit1.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        RepositoryItemCheckEdit1.CheckBoxOptions.SvgColorChecked = Drawing.Color.Yellow
        RepositoryItemCheckEdit1.CheckBoxOptions.SvgColorUnchecked = Drawing.Color.Red
        RepositoryItemCheckEdit1.ContentAlignment = DevExpress.Utils.HorzAlignment.Near
        RepositoryItemCheckEdit1.DisplayValueChecked = "111111"
        RepositoryItemCheckEdit1.DisplayValueGrayed = "222222"
        RepositoryItemCheckEdit1.DisplayValueUnchecked = "333333"
        RepositoryItemCheckEdit1.GlyphAlignment = DevExpress.Utils.HorzAlignment.Default
        RepositoryItemCheckEdit1.ImageOptions.ImageChecked = CType(resources.GetObject("RepositoryItemCheckEdit1.ImageOptions.ImageChecked"), Drawing.Image)
        RepositoryItemCheckEdit1.ImageOptions.ImageGrayed = CType(resources.GetObject("RepositoryItemCheckEdit1.ImageOptions.ImageGrayed"), Drawing.Image)
        RepositoryItemCheckEdit1.ImageOptions.ImageUnchecked = CType(resources.GetObject("RepositoryItemCheckEdit1.ImageOptions.ImageUnchecked"), Drawing.Image)
        RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        ' RepositoryItemCheckEdit2
        '
        RepositoryItemCheckEdit2.AutoHeight = False
        RepositoryItemCheckEdit2.CheckBoxOptions.Style = CType(4, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        RepositoryItemCheckEdit2.CheckBoxOptions.SvgColorChecked = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        RepositoryItemCheckEdit2.CheckBoxOptions.SvgColorGrayed = Color.FromArgb(CByte(128), CByte(255), CByte(128))
        RepositoryItemCheckEdit2.CheckBoxOptions.SvgColorUnchecked = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        RepositoryItemCheckEdit2.ImageOptions.SvgImageChecked = CType(resources.GetObject("RepositoryItemCheckEdit2.ImageOptions.SvgImageChecked"), DevExpress.Utils.Svg.SvgImage)
        RepositoryItemCheckEdit2.ImageOptions.SvgImageGrayed = CType(resources.GetObject("RepositoryItemCheckEdit2.ImageOptions.SvgImageGrayed"), DevExpress.Utils.Svg.SvgImage)
        RepositoryItemCheckEdit2.ImageOptions.SvgImageUnchecked = CType(resources.GetObject("RepositoryItemCheckEdit2.ImageOptions.SvgImageUnchecked"), DevExpress.Utils.Svg.SvgImage)
        RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        ' RepositoryItemCheckEdit3
        '
        RepositoryItemCheckEdit3.AutoHeight = False
        RepositoryItemCheckEdit3.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        RepositoryItemCheckEdit3.ContentAlignment = DevExpress.Utils.HorzAlignment.Near
        RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        ' RepositoryItemCheckEdit4
        '
        RepositoryItemCheckEdit4.AutoHeight = False
        RepositoryItemCheckEdit4.Caption = ""
        RepositoryItemCheckEdit4.ContentAlignment = DevExpress.Utils.HorzAlignment.Near
        RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        '
        ' RepositoryItemCheckEdit5
        '
        RepositoryItemCheckEdit5.AutoHeight = False
        RepositoryItemCheckEdit5.Caption = ""
        RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        '
        ' RepositoryItemTokenEdit2
        '
        RepositoryItemTokenEdit2.Name = "RepositoryItemTokenEdit2"
        '
        ' REP_LUE_Row_Filter
        '
        REP_LUE_Row_Filter.AutoHeight = False
        REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        '
        ' PopupControlContainer1
        '
        DefaultToolTipController1.SetAllowHtmlText(PopupControlContainer1, DevExpress.Utils.DefaultBoolean.Default)
        PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PopupControlContainer1.Location = New Point(0, 0)
        PopupControlContainer1.Margin = New Padding(4, 4, 4, 4)
        PopupControlContainer1.Name = "PopupControlContainer1"
        PopupControlContainer1.Ribbon = RibbonControl1
        PopupControlContainer1.Size = New Size(375, 190)
        PopupControlContainer1.TabIndex = 4
        PopupControlContainer1.Visible = False
        '
        ' RepositoryItemTimeEdit1
        '
        RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        ' RepositoryItemLookUpEdit3
        '
        RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        RepositoryItemLookUpEdit3.NullText = ""
        RepositoryItemLookUpEdit3.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        RepositoryItemLookUpEdit3.PopupSizeable = False
        RepositoryItemLookUpEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        ' StatusStrip1
        '
        DefaultToolTipController1.SetAllowHtmlText(StatusStrip1, DevExpress.Utils.DefaultBoolean.Default)
        StatusStrip1.ImageScalingSize = New Size(24, 24)
        StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1, TLS_Item_Tropos_Eisprakshs, ToolStripStatusLabel3, TLS_Item_Orio_Pistwshs_Poso, ToolStripStatusLabel6, TLS_Item_Orio_Pistwshs_Hmeres, ToolStripStatusLabel2, TLS_Item_Ypoloipo_Apo_Metafora, ToolStripStatusLabel5, TLS_Item_Ypoloipo_Periodou, ToolStripStatusLabel4, TLS_Item_Ypoloipo_Synoliko})
        StatusStrip1.Location = New Point(0, 876)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Padding = New Padding(2, 0, 21, 0)
        StatusStrip1.Size = New Size(2826, 42)
        StatusStrip1.TabIndex = 2
        StatusStrip1.Text = "StatusStrip1"
        '
        ' ToolStripStatusLabel1
        '
        ToolStripStatusLabel1.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        ToolStripStatusLabel1.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel1.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel1.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New Size(221, 35)
        ToolStripStatusLabel1.Text = "Τρόπος Είσπραξης:"
        ToolStripStatusLabel1.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Tropos_Eisprakshs
        '
        TLS_Item_Tropos_Eisprakshs.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        TLS_Item_Tropos_Eisprakshs.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Tropos_Eisprakshs.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Tropos_Eisprakshs.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Tropos_Eisprakshs.ForeColor = Drawing.Color.Blue
        TLS_Item_Tropos_Eisprakshs.Margin = New Padding(0, 3, 4, 2)
        TLS_Item_Tropos_Eisprakshs.Name = "TLS_Item_Tropos_Eisprakshs"
        TLS_Item_Tropos_Eisprakshs.Size = New Size(42, 37)
        TLS_Item_Tropos_Eisprakshs.Text = "xx"
        TLS_Item_Tropos_Eisprakshs.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' ToolStripStatusLabel3
        '
        ToolStripStatusLabel3.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        ToolStripStatusLabel3.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel3.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel3.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        ToolStripStatusLabel3.Size = New Size(273, 35)
        ToolStripStatusLabel3.Text = "Όριο Πίστωσης (Ποσό):"
        ToolStripStatusLabel3.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Orio_Pistwshs_Poso
        '
        TLS_Item_Orio_Pistwshs_Poso.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        TLS_Item_Orio_Pistwshs_Poso.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Orio_Pistwshs_Poso.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Orio_Pistwshs_Poso.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Orio_Pistwshs_Poso.ForeColor = Drawing.Color.Blue
        TLS_Item_Orio_Pistwshs_Poso.Margin = New Padding(0, 3, 4, 2)
        TLS_Item_Orio_Pistwshs_Poso.Name = "TLS_Item_Orio_Pistwshs_Poso"
        TLS_Item_Orio_Pistwshs_Poso.Size = New Size(82, 37)
        TLS_Item_Orio_Pistwshs_Poso.Text = "0,00 €"
        TLS_Item_Orio_Pistwshs_Poso.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' ToolStripStatusLabel6
        '
        ToolStripStatusLabel6.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        ToolStripStatusLabel6.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel6.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel6.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        ToolStripStatusLabel6.Size = New Size(290, 35)
        ToolStripStatusLabel6.Text = "Όριο Πίστωσης (Ημέρες):"
        ToolStripStatusLabel6.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Orio_Pistwshs_Hmeres
        '
        TLS_Item_Orio_Pistwshs_Hmeres.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        TLS_Item_Orio_Pistwshs_Hmeres.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Orio_Pistwshs_Hmeres.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Orio_Pistwshs_Hmeres.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Orio_Pistwshs_Hmeres.ForeColor = Drawing.Color.Blue
        TLS_Item_Orio_Pistwshs_Hmeres.Margin = New Padding(0, 3, 4, 2)
        TLS_Item_Orio_Pistwshs_Hmeres.Name = "TLS_Item_Orio_Pistwshs_Hmeres"
        TLS_Item_Orio_Pistwshs_Hmeres.Size = New Size(82, 37)
        TLS_Item_Orio_Pistwshs_Hmeres.Text = "0,00 €"
        TLS_Item_Orio_Pistwshs_Hmeres.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' ToolStripStatusLabel2
        '
        ToolStripStatusLabel2.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        ToolStripStatusLabel2.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel2.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel2.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        ToolStripStatusLabel2.Size = New Size(315, 35)
        ToolStripStatusLabel2.Text = "Υπόλοιπο (Από Μεταφορά):"
        ToolStripStatusLabel2.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Ypoloipo_Apo_Metafora
        '
        TLS_Item_Ypoloipo_Apo_Metafora.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        TLS_Item_Ypoloipo_Apo_Metafora.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Ypoloipo_Apo_Metafora.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Ypoloipo_Apo_Metafora.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Ypoloipo_Apo_Metafora.ForeColor = Drawing.Color.Blue
        TLS_Item_Ypoloipo_Apo_Metafora.Margin = New Padding(0, 3, 4, 2)
        TLS_Item_Ypoloipo_Apo_Metafora.Name = "TLS_Item_Ypoloipo_Apo_Metafora"
        TLS_Item_Ypoloipo_Apo_Metafora.Size = New Size(82, 37)
        TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
        TLS_Item_Ypoloipo_Apo_Metafora.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' ToolStripStatusLabel5
        '
        ToolStripStatusLabel5.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        ToolStripStatusLabel5.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel5.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel5.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        ToolStripStatusLabel5.Size = New Size(252, 35)
        ToolStripStatusLabel5.Text = "Υπόλοιπο (Περιόδου):"
        ToolStripStatusLabel5.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Ypoloipo_Periodou
        '
        TLS_Item_Ypoloipo_Periodou.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        TLS_Item_Ypoloipo_Periodou.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Ypoloipo_Periodou.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Ypoloipo_Periodou.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Ypoloipo_Periodou.ForeColor = Drawing.Color.Blue
        TLS_Item_Ypoloipo_Periodou.Margin = New Padding(0, 3, 4, 2)
        TLS_Item_Ypoloipo_Periodou.Name = "TLS_Item_Ypoloipo_Periodou"
        TLS_Item_Ypoloipo_Periodou.Size = New Size(82, 37)
        TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
        TLS_Item_Ypoloipo_Periodou.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' ToolStripStatusLabel4
        '
        ToolStripStatusLabel4.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        ToolStripStatusLabel4.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Left Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        ToolStripStatusLabel4.BorderStyle = Windows.Forms.Border3DStyle.Etched
        ToolStripStatusLabel4.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        ToolStripStatusLabel4.Size = New Size(246, 35)
        ToolStripStatusLabel4.Text = "Υπόλοιπο (Συνολικό):"
        ToolStripStatusLabel4.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' TLS_Item_Ypoloipo_Synoliko
        '
        TLS_Item_Ypoloipo_Synoliko.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        TLS_Item_Ypoloipo_Synoliko.BorderSides = Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or Windows.Forms.ToolStripStatusLabelBorderSides.Right Or Windows.Forms.ToolStripStatusLabelBorderSides.Top
        TLS_Item_Ypoloipo_Synoliko.BorderStyle = Windows.Forms.Border3DStyle.Etched
        TLS_Item_Ypoloipo_Synoliko.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(161))
        TLS_Item_Ypoloipo_Synoliko.ForeColor = Drawing.Color.Red
        TLS_Item_Ypoloipo_Synoliko.Name = "TLS_Item_Ypoloipo_Synoliko"
        TLS_Item_Ypoloipo_Synoliko.Size = New Size(82, 35)
        TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
        TLS_Item_Ypoloipo_Synoliko.TextAlign = Drawing.ContentAlignment.TopCenter
        '
        ' RibbonPageGroup5
        '
        RibbonPageGroup5.ItemLinks.Add(BTN_Refresh)
        RibbonPageGroup5.Name = "RibbonPageGroup5"
        RibbonPageGroup5.Text = "RibbonPageGroup5"
        '
        ' DefaultToolTipController1
        '
        DefaultToolTipController1.DefaultController.AllowHtmlText = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = Color.FromArgb(CByte(255), CByte(224), CByte(192))
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        DefaultToolTipController1.DefaultController.Rounded = True
        DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        ' SplashScreenManager1
        '
        SplashScreenManager1.ClosingDelay = 500
        '
        ' SplitContainerControl1
        '
        SplitContainerControl1.Dock = DockStyle.Fill
        SplitContainerControl1.Location = New Point(0, 219)
        SplitContainerControl1.Margin = New Padding(4, 4, 4, 4)
        SplitContainerControl1.Name = "SplitContainerControl1"
        '
        ' SplitContainerControl1.Panel1
        '
        SplitContainerControl1.Panel1.Controls.Add(Grid_List)
        SplitContainerControl1.Panel1.Text = "Panel1"
        '
        ' SplitContainerControl1.Panel2
        '
        SplitContainerControl1.Panel2.Text = "Panel2"
        SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        SplitContainerControl1.Size = New Size(2826, 657)
        SplitContainerControl1.SplitterPosition = 150
        SplitContainerControl1.TabIndex = 5
        SplitContainerControl1.ToolTipController = DefaultToolTipController1.DefaultController
        '
        ' Kartela_pelath
        '
        DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.Default)
        AutoScaleDimensions = New SizeF(9F, 19F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(2826, 918)
        Controls.Add(SplitContainerControl1)
        Controls.Add(StatusStrip1)
        Controls.Add(RibbonControl1)
        Controls.Add(PopupControlContainer1)
        FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        IconOptions.Image = CType(resources.GetObject("Kartela_pelath.IconOptions.Image"), Drawing.Image)
        Margin = New Padding(4, 4, 4, 4)
        MinimumSize = New Size(1660, 660)
        Name = "Kartela_pelath"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Οικονομική Καρτέλα Πελάτη"
        CType(GV_Kartela_Synoptikh, ComponentModel.ISupportInitialize).EndInit()
        CType(Grid_List, ComponentModel.ISupportInitialize).EndInit()
        CType(GV_List, ComponentModel.ISupportInitialize).EndInit()
        CType(RibbonControl1, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_Combo_Epwnymia, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_Combo_Date_Apo.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_Combo_Date_Apo, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_Combo_Date_Ews.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_Combo_Date_Ews, ComponentModel.ISupportInitialize).EndInit()
        CType(PopupMenu_Email, ComponentModel.ISupportInitialize).EndInit()
        CType(PopupMenu_Analyze, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemRadioGroup1, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_RDG_Provolh, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit1.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit2.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit2, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemLookUpEdit2, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit3.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit3, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTokenEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemComboBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepItem_LookupEdit_Combo_Date_Apo_UP, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit6.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit6, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit7.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemDateEdit7, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemLookUpEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit2, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit3, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit4, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit5, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTokenEdit2, ComponentModel.ISupportInitialize).EndInit()
        CType(REP_LUE_Row_Filter, ComponentModel.ISupportInitialize).EndInit()
        CType(PopupControlContainer1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTimeEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemLookUpEdit3, ComponentModel.ISupportInitialize).EndInit()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        CType(SplitContainerControl1.Panel1, ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(SplitContainerControl1.Panel2, ComponentModel.ISupportInitialize).EndInit()
        CType(SplitContainerControl1, ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
