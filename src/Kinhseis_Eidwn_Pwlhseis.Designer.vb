Partial Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kinhseis_Eidwn_Pwlhseis))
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
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GV_Kartela_Synoptikh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Date_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Date_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Combo_Date_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Date_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.CHK_Kathgories_Pelatwn = New DevExpress.XtraBars.BarEditItem()
        Me.REP_CHK_Kathgories_Pelatwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Omades_Eidwn = New DevExpress.XtraBars.BarEditItem()
        Me.REP_CHK_Omades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.CHK_YpoOmades_Eidwn = New DevExpress.XtraBars.BarEditItem()
        Me.REP_CHK_YpoOmades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.Popup_Pelates = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Pelates = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Pelates = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Pelates_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pelates_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Pelates = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Pelates = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Merge = New DevExpress.XtraBars.BarCheckItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_CHK_Kathgories_Pelatwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Pelates.SuspendLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_Kartela_Synoptikh
        '
        Me.GV_Kartela_Synoptikh.GridControl = Me.Grid_List
        Me.GV_Kartela_Synoptikh.Name = "GV_Kartela_Synoptikh"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1713, 564)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Kartela_Synoptikh})
        '
        'GV_List
        '
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BarStaticItem1, Me.BarStaticItem2, Me.Combo_Date_Apo, Me.Combo_Date_Ews, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Mail_PDF, Me.BTN_Mail_XLS, Me.Find_Type, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BarButtonItem5, Me.LUE_Row_Filter, Me.CHK_Kathgories_Pelatwn, Me.BarStaticItem3, Me.BarStaticItem4, Me.BarStaticItem6, Me.CHK_Omades_Eidwn, Me.CHK_YpoOmades_Eidwn, Me.BarStaticItem7, Me.BarStaticItem8, Me.BarStaticItem9, Me.BarStaticItem10, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.Popup_Pelates, Me.BarStaticItem5, Me.BarStaticItem11, Me.CHK_Merge})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 133
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.CHK_Merge)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_Date_Apo, Me.REP_Date_Ews, Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.REP_CHK_Kathgories_Pelatwn, Me.REP_CHK_Omades_Eidwn, Me.REP_CHK_YpoOmades_Eidwn, Me.REP_Popup_Pelates})
        Me.RibbonControl1.Size = New System.Drawing.Size(1713, 150)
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
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώ" &
    "νει τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλ" &
    "ογές αναζήτησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem1.Id = 16
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem2.Id = 17
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Date_Apo
        '
        Me.Combo_Date_Apo.Edit = Me.REP_Date_Apo
        Me.Combo_Date_Apo.EditWidth = 100
        Me.Combo_Date_Apo.Id = 19
        Me.Combo_Date_Apo.Name = "Combo_Date_Apo"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Εύρος ημερομηνιών (Από)"
        ToolTipItem4.Text = "Επιλογή παλαιότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.Combo_Date_Apo.SuperTip = SuperToolTip4
        '
        'REP_Date_Apo
        '
        Me.REP_Date_Apo.AutoHeight = False
        Me.REP_Date_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Apo.Name = "REP_Date_Apo"
        '
        'Combo_Date_Ews
        '
        Me.Combo_Date_Ews.Edit = Me.REP_Date_Ews
        Me.Combo_Date_Ews.EditWidth = 100
        Me.Combo_Date_Ews.Id = 20
        Me.Combo_Date_Ews.Name = "Combo_Date_Ews"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Εύρος ημερομηνιών (Έως)"
        ToolTipItem5.Text = "Επιλογή νεότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.Combo_Date_Ews.SuperTip = SuperToolTip5
        '
        'REP_Date_Ews
        '
        Me.REP_Date_Ews.AutoHeight = False
        Me.REP_Date_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Ews.Name = "REP_Date_Ews"
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 35
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip6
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
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip7
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 49
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip8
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
        'Find_Type
        '
        Me.Find_Type.Caption = "BarEditItem2"
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup1
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 92
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip9
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        Me.RepositoryItemRadioGroup1.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 95
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip10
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
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 107
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 108
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip11
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'CHK_Kathgories_Pelatwn
        '
        Me.CHK_Kathgories_Pelatwn.Edit = Me.REP_CHK_Kathgories_Pelatwn
        Me.CHK_Kathgories_Pelatwn.EditWidth = 250
        Me.CHK_Kathgories_Pelatwn.Id = 111
        Me.CHK_Kathgories_Pelatwn.Name = "CHK_Kathgories_Pelatwn"
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Επιλογή κατηγοριών πελατών"
        ToolTipItem12.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem12.Text = "Αναζητά αποτελέσματα μόνο για τους πελάτες που ανήκουν στις επιλεγμένες κατηγορίε" &
    "ς. <color=blue>Προσοχή, η επιλογή φιλτράρει αυτόματα την λίστα πελατών ανάλογα μ" &
    "ε τις επιλεγμένες κατηγορίες.</color>"
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.CHK_Kathgories_Pelatwn.SuperTip = SuperToolTip12
        '
        'REP_CHK_Kathgories_Pelatwn
        '
        Me.REP_CHK_Kathgories_Pelatwn.AutoHeight = False
        Me.REP_CHK_Kathgories_Pelatwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_CHK_Kathgories_Pelatwn.Name = "REP_CHK_Kathgories_Pelatwn"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Κατηγορίες Πελατών:"
        Me.BarStaticItem3.Id = 113
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Πελάτες:"
        Me.BarStaticItem4.Id = 114
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Id = 116
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'CHK_Omades_Eidwn
        '
        Me.CHK_Omades_Eidwn.Edit = Me.REP_CHK_Omades_Eidwn
        Me.CHK_Omades_Eidwn.EditWidth = 250
        Me.CHK_Omades_Eidwn.Id = 118
        Me.CHK_Omades_Eidwn.Name = "CHK_Omades_Eidwn"
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Επιλογή ομάδων ειδών"
        ToolTipItem13.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem13.Text = "Αναζητά αποτελέσματα μόνο για τα είδη που ανήκουν στις επιλεγμένες ομάδες. <color=" &
    "blue>Προσοχή, η επιλογή φιλτράρει αυτόματα την λίστα υποομάδων ειδών, ανάλογα μ" &
    "ε τις επιλεγμένες ομάδες.</color>"
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.CHK_Omades_Eidwn.SuperTip = SuperToolTip13
        '
        'REP_CHK_Omades_Eidwn
        '
        Me.REP_CHK_Omades_Eidwn.AutoHeight = False
        Me.REP_CHK_Omades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_CHK_Omades_Eidwn.Name = "REP_CHK_Omades_Eidwn"
        '
        'CHK_YpoOmades_Eidwn
        '
        Me.CHK_YpoOmades_Eidwn.Edit = Me.REP_CHK_YpoOmades_Eidwn
        Me.CHK_YpoOmades_Eidwn.EditWidth = 250
        Me.CHK_YpoOmades_Eidwn.Id = 120
        Me.CHK_YpoOmades_Eidwn.Name = "CHK_YpoOmades_Eidwn"
        ToolTipTitleItem14.Text = "Επιλογή υποομάδων ειδών"
        ToolTipItem14.Text = "Αναζητά αποτελέσματα μόνο για τις επιλεγμένες υποομάδες ειδών."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.CHK_YpoOmades_Eidwn.SuperTip = SuperToolTip14
        '
        'REP_CHK_YpoOmades_Eidwn
        '
        Me.REP_CHK_YpoOmades_Eidwn.AutoHeight = False
        Me.REP_CHK_YpoOmades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_CHK_YpoOmades_Eidwn.Name = "REP_CHK_YpoOmades_Eidwn"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "Ομάδες Ειδών"
        Me.BarStaticItem7.Id = 121
        Me.BarStaticItem7.ImageOptions.Image = CType(resources.GetObject("BarStaticItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem7.Name = "BarStaticItem7"
        Me.BarStaticItem7.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Υποομάδες Ειδών"
        Me.BarStaticItem8.Id = 122
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Id = 123
        Me.BarStaticItem9.Name = "BarStaticItem9"
        '
        'BarStaticItem10
        '
        Me.BarStaticItem10.Id = 124
        Me.BarStaticItem10.Name = "BarStaticItem10"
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
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem15.Text = resources.GetString("ToolTipItem15.Text")
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip15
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
        'Popup_Pelates
        '
        Me.Popup_Pelates.Edit = Me.REP_Popup_Pelates
        Me.Popup_Pelates.EditWidth = 250
        Me.Popup_Pelates.Id = 128
        Me.Popup_Pelates.Name = "Popup_Pelates"
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Επιλογή Πελατών"
        ToolTipItem16.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem16.Text = resources.GetString("ToolTipItem16.Text")
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.Popup_Pelates.SuperTip = SuperToolTip16
        Me.Popup_Pelates.Tag = ""
        '
        'REP_Popup_Pelates
        '
        Me.REP_Popup_Pelates.AutoHeight = False
        Me.REP_Popup_Pelates.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Pelates.Name = "REP_Popup_Pelates"
        Me.REP_Popup_Pelates.PopupControl = Me.PopupContainerControl_Pelates
        '
        'PopupContainerControl_Pelates
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Pelates, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Pelates.Controls.Add(Me.BTN_Pelates_Uncheck)
        Me.PopupContainerControl_Pelates.Controls.Add(Me.BTN_Pelates_Check)
        Me.PopupContainerControl_Pelates.Controls.Add(Me.SearchControl_Pelates)
        Me.PopupContainerControl_Pelates.Controls.Add(Me.LabelControl1)
        Me.PopupContainerControl_Pelates.Controls.Add(Me.CHK_LB_Pelates)
        Me.PopupContainerControl_Pelates.Location = New System.Drawing.Point(35, 91)
        Me.PopupContainerControl_Pelates.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Pelates.Name = "PopupContainerControl_Pelates"
        Me.PopupContainerControl_Pelates.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Pelates.TabIndex = 1
        '
        'BTN_Pelates_Uncheck
        '
        Me.BTN_Pelates_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Pelates_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Pelates_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pelates_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Pelates_Uncheck.Name = "BTN_Pelates_Uncheck"
        Me.BTN_Pelates_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pelates_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Pelates_Uncheck.TabIndex = 5
        Me.BTN_Pelates_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Pelates_Check
        '
        Me.BTN_Pelates_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Pelates_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Pelates_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pelates_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Pelates_Check.Name = "BTN_Pelates_Check"
        Me.BTN_Pelates_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pelates_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Pelates_Check.TabIndex = 4
        Me.BTN_Pelates_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Pelates
        '
        Me.SearchControl_Pelates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Pelates.Client = Me.CHK_LB_Pelates
        Me.SearchControl_Pelates.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Pelates.MenuManager = Me.RibbonControl1
        Me.SearchControl_Pelates.Name = "SearchControl_Pelates"
        Me.SearchControl_Pelates.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Pelates.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Pelates.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Pelates.Properties.Client = Me.CHK_LB_Pelates
        Me.SearchControl_Pelates.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Pelates.TabIndex = 2
        '
        'CHK_LB_Pelates
        '
        Me.CHK_LB_Pelates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Pelates.CheckOnClick = True
        Me.CHK_LB_Pelates.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Pelates.Name = "CHK_LB_Pelates"
        Me.CHK_LB_Pelates.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Pelates.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Φίλτρο:"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Id = 129
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Id = 130
        Me.BarStaticItem11.Name = "BarStaticItem11"
        '
        'CHK_Merge
        '
        Me.CHK_Merge.Caption = "Συγχώνευση Κελιών"
        Me.CHK_Merge.CheckBoxVisibilityInMenu = DevExpress.XtraBars.CheckBoxVisibility.None
        Me.CHK_Merge.Id = 132
        Me.CHK_Merge.ImageOptions.Image = CType(resources.GetObject("CHK_Merge.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Merge.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Merge.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Merge.Name = "CHK_Merge"
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem17.Text = resources.GetString("ToolTipItem17.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 500
        Me.CHK_Merge.SuperTip = SuperToolTip17
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Επιλογές"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Combo_Date_Apo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Combo_Date_Ews)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem11)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CHK_Kathgories_Pelatwn)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Popup_Pelates)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem9)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem10)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CHK_Omades_Eidwn)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CHK_YpoOmades_Eidwn)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup1.Text = "Επιλογές Αναζήτησης"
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
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Εξαγωγή Αποτελεσμάτων"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'PopupControlContainer1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupControlContainer1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer1.Location = New System.Drawing.Point(0, 0)
        Me.PopupControlContainer1.Name = "PopupControlContainer1"
        Me.PopupControlContainer1.Ribbon = Me.RibbonControl1
        Me.PopupControlContainer1.Size = New System.Drawing.Size(250, 130)
        Me.PopupControlContainer1.TabIndex = 4
        Me.PopupControlContainer1.Visible = False
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'RepositoryItemLookUpEdit3
        '
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        Me.RepositoryItemLookUpEdit3.NullText = ""
        Me.RepositoryItemLookUpEdit3.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.RepositoryItemLookUpEdit3.PopupSizeable = False
        Me.RepositoryItemLookUpEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "RibbonPageGroup5"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 150)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Pelates)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1713, 564)
        Me.SplitContainerControl1.SplitterPosition = 415
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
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
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Kinhseis_Eidwn_Pwlhseis
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1713, 714)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.PopupControlContainer1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.IconOptions.Image = CType(resources.GetObject("Kinhseis_Eidwn_Pwlhseis.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Kinhseis_Eidwn_Pwlhseis.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Name = "Kinhseis_Eidwn_Pwlhseis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Αναφορές] Κινήσεις Ειδών - Από Πωλήσεις"
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_CHK_Kathgories_Pelatwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Pelates.ResumeLayout(False)
        Me.PopupContainerControl_Pelates.PerformLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
