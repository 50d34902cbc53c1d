Partial Class Yphresies_Kerdos
  Inherits DevExpress.XtraEditors.XtraForm

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim GridLevelNode7 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Yphresies_Kerdos))
    Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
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
    Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Me.GV_Ananewseis = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
    Me.Grid_List = New DevExpress.XtraGrid.GridControl()
    Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
    Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
    Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
    Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
    Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
    Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
    Me.BTN_Export_XLS = New DevExpress.XtraBars.BarButtonItem()
    Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
    Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
    Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
    Me.REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
    Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
    Me.REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
    Me.BTN_Export_DOC = New DevExpress.XtraBars.BarButtonItem()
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
    Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
    Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
    Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
    Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
    Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
    Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
    Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
    Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
    Me.BTN_Layout_Save = New DevExpress.XtraBars.BarButtonItem()
    Me.CHK_Sxolia_Memo = New DevExpress.XtraBars.BarCheckItem()
    Me.Popup_Yphresies = New DevExpress.XtraBars.BarEditItem()
    Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
    Me.PopupContainerControl_Yphresies = New DevExpress.XtraEditors.PopupContainerControl()
    Me.BTN_Yphresies_Uncheck = New DevExpress.XtraEditors.SimpleButton()
    Me.BTN_Yphresies_Check = New DevExpress.XtraEditors.SimpleButton()
    Me.SearchControl_Yphresies = New DevExpress.XtraEditors.SearchControl()
    Me.CHK_LB_Yphresies = New DevExpress.XtraEditors.CheckedListBoxControl()
    Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
    Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
    Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
    Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
    Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
    Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
    Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
    Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
    Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
    Me.REP_CHK_Pelates = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
    Me.REP_CHK_Typoi_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
    Me.REP_CHK_Omades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
    Me.REP_CHK_YpoOmades_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
    Me.REP_CHK_Syndromes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
    Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
    Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
    Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
    Me.PopupMenu_Email = New DevExpress.XtraBars.PopupMenu(Me.components)
    Me.PopupMenu_Analyze = New DevExpress.XtraBars.PopupMenu(Me.components)
    Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
    Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
    Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
    Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
    Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.RichEditBarController1 = New DevExpress.XtraRichEdit.UI.RichEditBarController(Me.components)
    CType(Me.GV_Ananewseis, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupContainerControl_Yphresies, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PopupContainerControl_Yphresies.SuspendLayout()
    CType(Me.SearchControl_Yphresies.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CHK_LB_Yphresies, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_CHK_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_CHK_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.REP_CHK_Syndromes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupMenu_Email, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupMenu_Analyze, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerControl1.Panel1.SuspendLayout()
    CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerControl1.SuspendLayout()
    CType(Me.RichEditBarController1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GV_Ananewseis
    '
    Me.GV_Ananewseis.DetailHeight = 512
    Me.GV_Ananewseis.GridControl = Me.Grid_List
    Me.GV_Ananewseis.Name = "GV_Ananewseis"
    Me.GV_Ananewseis.OptionsEditForm.PopupEditFormWidth = 1200
    Me.GV_Ananewseis.ViewCaption = "Ανάλυση Ανανεώσεων Συνδρομής"
    '
    'Grid_List
    '
    Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    GridLevelNode7.LevelTemplate = Me.GV_Ananewseis
    GridLevelNode7.RelationName = "Ananewseis"
    Me.Grid_List.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode7})
    Me.Grid_List.Location = New System.Drawing.Point(0, 0)
    Me.Grid_List.MainView = Me.GV_List
    Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.Grid_List.Name = "Grid_List"
    Me.Grid_List.Size = New System.Drawing.Size(2416, 825)
    Me.Grid_List.TabIndex = 0
    Me.Grid_List.ToolTipController = Me.ToolTipController1
    Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Ananewseis})
    '
    'GV_List
    '
    Me.GV_List.DetailHeight = 512
    Me.GV_List.GridControl = Me.Grid_List
    Me.GV_List.Name = "GV_List"
    Me.GV_List.OptionsEditForm.PopupEditFormWidth = 1200
    Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
    '
    'SplashScreenManager1
    '
    Me.SplashScreenManager1.ClosingDelay = 500
    '
    'RibbonControl1
    '
    Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(45, 44, 45, 44)
    Me.RibbonControl1.ExpandCollapseItem.Id = 0
    Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLS, Me.BarStaticItem1, Me.BarStaticItem2, Me.DT_Hm_Apo, Me.DT_Hm_Ews, Me.BTN_Export_DOC, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Mail_PDF, Me.BTN_Mail_XLS, Me.Find_Type, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BarButtonItem5, Me.LUE_Row_Filter, Me.BarStaticItem6, Me.BarStaticItem9, Me.BarStaticItem10, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BarEditItem2, Me.BTN_Layout_Save, Me.CHK_Sxolia_Memo, Me.Popup_Yphresies, Me.BarStaticItem3})
    Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
    Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.RibbonControl1.MaxItemId = 227
    Me.RibbonControl1.Name = "RibbonControl1"
    Me.RibbonControl1.OptionsMenuMinWidth = 495
    Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage3, Me.RibbonPage2})
    Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
    Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
    Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLS, True)
    Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
    Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOC)
    Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_DT_Hm_Apo, Me.REP_DT_Hm_Ews, Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.REP_CHK_Pelates, Me.REP_CHK_Typoi_Eidwn, Me.REP_CHK_Omades_Eidwn, Me.REP_CHK_YpoOmades_Eidwn, Me.REP_CHK_Syndromes, Me.RepositoryItemRadioGroup2, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemSpinEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemPopupContainerEdit1})
    Me.RibbonControl1.Size = New System.Drawing.Size(2416, 219)
    '
    'BTN_Refresh
    '
    Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
    Me.BTN_Refresh.Id = 3
    Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.BTN_Refresh.LargeWidth = 80
    Me.BTN_Refresh.Name = "BTN_Refresh"
    ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
    ToolTipTitleItem3.Text = "Ανανέωση λίστας"
    ToolTipItem3.Text = "Προβάλει τα αποτελέσματα της αναζήτησης στην λίστα."
    SuperToolTip3.Items.Add(ToolTipTitleItem3)
    SuperToolTip3.Items.Add(ToolTipItem3)
    Me.BTN_Refresh.SuperTip = SuperToolTip3
    '
    'BTN_Export_PDF
    '
    Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
    Me.BTN_Export_PDF.Id = 5
    Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
    ToolTipTitleItem4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
    ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
    ToolTipTitleItem4.Text = "Εξαγωγή εγγραφών λίστας"
    ToolTipItem4.Text = "Εξαγωγή των εγγραφών της λίστας σε αρχείο PDF."
    SuperToolTip4.Items.Add(ToolTipTitleItem4)
    SuperToolTip4.Items.Add(ToolTipItem4)
    Me.BTN_Export_PDF.SuperTip = SuperToolTip4
    '
    'BTN_Export_XLS
    '
    Me.BTN_Export_XLS.Caption = "Εξαγωγή XLSX"
    Me.BTN_Export_XLS.Id = 6
    Me.BTN_Export_XLS.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Export_XLS.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.BTN_Export_XLS.Name = "BTN_Export_XLS"
    ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
    ToolTipTitleItem5.Text = "Εξαγωγή εγγραφών λίστας"
    ToolTipItem5.Text = "Εξαγωγή των εγγραφών της λίστας σε αρχείο XLSX (Με δυνατότητα επεξεργασίας)."
    SuperToolTip5.Items.Add(ToolTipTitleItem5)
    SuperToolTip5.Items.Add(ToolTipItem5)
    Me.BTN_Export_XLS.SuperTip = SuperToolTip5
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
    'DT_Hm_Apo
    '
    Me.DT_Hm_Apo.Edit = Me.REP_DT_Hm_Apo
    Me.DT_Hm_Apo.EditWidth = 80
    Me.DT_Hm_Apo.Id = 19
    Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
    ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
    ToolTipTitleItem6.Text = "Εύρος ημερομηνιών (Από)"
    ToolTipItem6.Text = "Επιλογή παλαιότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
    SuperToolTip6.Items.Add(ToolTipTitleItem6)
    SuperToolTip6.Items.Add(ToolTipItem6)
    Me.DT_Hm_Apo.SuperTip = SuperToolTip6
    '
    'REP_DT_Hm_Apo
    '
    Me.REP_DT_Hm_Apo.AutoHeight = False
    Me.REP_DT_Hm_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_DT_Hm_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_DT_Hm_Apo.Name = "REP_DT_Hm_Apo"
    '
    'DT_Hm_Ews
    '
    Me.DT_Hm_Ews.Edit = Me.REP_DT_Hm_Ews
    Me.DT_Hm_Ews.EditWidth = 80
    Me.DT_Hm_Ews.Id = 20
    Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
    ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
    ToolTipTitleItem7.Text = "Εύρος ημερομηνιών (Έως)"
    ToolTipItem7.Text = "Επιλογή νεότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
    SuperToolTip7.Items.Add(ToolTipTitleItem7)
    SuperToolTip7.Items.Add(ToolTipItem7)
    Me.DT_Hm_Ews.SuperTip = SuperToolTip7
    '
    'REP_DT_Hm_Ews
    '
    Me.REP_DT_Hm_Ews.AutoHeight = False
    Me.REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
    '
    'BTN_Export_DOC
    '
    Me.BTN_Export_DOC.Caption = "Εξαγωγή DOCX"
    Me.BTN_Export_DOC.Id = 35
    Me.BTN_Export_DOC.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Export_DOC.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.BTN_Export_DOC.Name = "BTN_Export_DOC"
    ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
    ToolTipTitleItem8.Text = "Εξαγωγή εγγραφών λίστας"
    ToolTipItem8.Text = "Εξαγωγή των εγγραφών της λίστας σε αρχείο DOCX (Με δυνατότητα επεξεργασίας)."
    SuperToolTip8.Items.Add(ToolTipTitleItem8)
    SuperToolTip8.Items.Add(ToolTipItem8)
    Me.BTN_Export_DOC.SuperTip = SuperToolTip8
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
    ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
    ToolTipTitleItem9.Text = "Επιλογές αναζήτησης λίστας"
    ToolTipItem9.Text = "Ενεργοποιεί τις επιλογές αναζήτησης στις εγγραφές της λίστας."
    SuperToolTip9.Items.Add(ToolTipTitleItem9)
    SuperToolTip9.Items.Add(ToolTipItem9)
    Me.Chk_Show_Find.SuperTip = SuperToolTip9
    '
    'Chk_Show_Row_Filters
    '
    Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
    Me.Chk_Show_Row_Filters.Id = 49
    Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.Chk_Show_Row_Filters.LargeWidth = 60
    Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
    Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
    ToolTipTitleItem10.Text = "Επιλογές φίλτρων λίστας"
    SuperToolTip10.Items.Add(ToolTipTitleItem10)
    SuperToolTip10.Items.Add(ToolTipItem10)
    Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip10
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
    ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
    ToolTipTitleItem11.Text = "Επιλογή τρόπου αναζήτησης"
    ToolTipItem11.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
    SuperToolTip11.Items.Add(ToolTipTitleItem11)
    SuperToolTip11.Items.Add(ToolTipItem11)
    Me.Find_Type.SuperTip = SuperToolTip11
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
    ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
    ToolTipTitleItem12.Text = "Επαναφορά Layout"
    ToolTipItem12.Text = "Επαναφέρει τις στήλες της λίστας, στο προεπιλεγμένο πλάτος και θέση."
    SuperToolTip12.Items.Add(ToolTipTitleItem12)
    SuperToolTip12.Items.Add(ToolTipItem12)
    Me.BTN_Restore_Layout.SuperTip = SuperToolTip12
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
    ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
    ToolTipTitleItem13.Text = "Αποθηκευμένα φίλτρα"
    ToolTipItem13.Text = "Εμφανίζει λίστα με τα φίλτρα που έχετε αποθηκεύσει για εύκολη επιλογή."
    SuperToolTip13.Items.Add(ToolTipTitleItem13)
    SuperToolTip13.Items.Add(ToolTipItem13)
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
    'BarStaticItem6
    '
    Me.BarStaticItem6.Id = 116
    Me.BarStaticItem6.Name = "BarStaticItem6"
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
    ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
    ToolTipTitleItem14.Text = "Επιλογές διαχείρισης φίλτρων"
    ToolTipItem14.Text = "Επιτρέπει την Προσθήκη, Διαγραφή, Ενημέρωση και Μετονομασία των φίλτρων σας."
    SuperToolTip14.Items.Add(ToolTipTitleItem14)
    SuperToolTip14.Items.Add(ToolTipItem14)
    Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip14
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
    'BarEditItem2
    '
    Me.BarEditItem2.Caption = "BarEditItem2"
    Me.BarEditItem2.Edit = Me.RepositoryItemSpinEdit1
    Me.BarEditItem2.Id = 141
    Me.BarEditItem2.Name = "BarEditItem2"
    '
    'RepositoryItemSpinEdit1
    '
    Me.RepositoryItemSpinEdit1.AutoHeight = False
    Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
    '
    'BTN_Layout_Save
    '
    Me.BTN_Layout_Save.Caption = "Αποθήκευση Layout"
    Me.BTN_Layout_Save.Id = 142
    Me.BTN_Layout_Save.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Save.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Layout_Save.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Save.ImageOptions.LargeImage"), System.Drawing.Image)
    Me.BTN_Layout_Save.Name = "BTN_Layout_Save"
    ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
    ToolTipTitleItem15.Text = "Αποθήκευση Layout"
    ToolTipItem15.Text = "Αποθηκεύει τις ρυθμίσεις προβολής του χρήστη."
    SuperToolTip15.Items.Add(ToolTipTitleItem15)
    SuperToolTip15.Items.Add(ToolTipItem15)
    Me.BTN_Layout_Save.SuperTip = SuperToolTip15
    '
    'CHK_Sxolia_Memo
    '
    Me.CHK_Sxolia_Memo.Caption = "Σχόλια (Αυτόματο Ύψος)"
    Me.CHK_Sxolia_Memo.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
    Me.CHK_Sxolia_Memo.Id = 224
    Me.CHK_Sxolia_Memo.Name = "CHK_Sxolia_Memo"
    '
    'Popup_Yphresies
    '
    Me.Popup_Yphresies.Edit = Me.RepositoryItemPopupContainerEdit1
    Me.Popup_Yphresies.EditWidth = 200
    Me.Popup_Yphresies.Id = 225
    Me.Popup_Yphresies.Name = "Popup_Yphresies"
    '
    'RepositoryItemPopupContainerEdit1
    '
    Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
    Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
    Me.RepositoryItemPopupContainerEdit1.PopupControl = Me.PopupContainerControl_Yphresies
    '
    'PopupContainerControl_Yphresies
    '
    Me.PopupContainerControl_Yphresies.Controls.Add(Me.BTN_Yphresies_Uncheck)
    Me.PopupContainerControl_Yphresies.Controls.Add(Me.BTN_Yphresies_Check)
    Me.PopupContainerControl_Yphresies.Controls.Add(Me.SearchControl_Yphresies)
    Me.PopupContainerControl_Yphresies.Controls.Add(Me.LabelControl1)
    Me.PopupContainerControl_Yphresies.Controls.Add(Me.CHK_LB_Yphresies)
    Me.PopupContainerControl_Yphresies.Location = New System.Drawing.Point(50, 132)
    Me.PopupContainerControl_Yphresies.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.PopupContainerControl_Yphresies.MinimumSize = New System.Drawing.Size(468, 278)
    Me.PopupContainerControl_Yphresies.Name = "PopupContainerControl_Yphresies"
    Me.PopupContainerControl_Yphresies.Size = New System.Drawing.Size(468, 278)
    Me.PopupContainerControl_Yphresies.TabIndex = 7
    '
    'BTN_Yphresies_Uncheck
    '
    Me.BTN_Yphresies_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BTN_Yphresies_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Yphresies_Uncheck.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Yphresies_Uncheck.Location = New System.Drawing.Point(243, 244)
    Me.BTN_Yphresies_Uncheck.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.BTN_Yphresies_Uncheck.Name = "BTN_Yphresies_Uncheck"
    Me.BTN_Yphresies_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
    Me.BTN_Yphresies_Uncheck.Size = New System.Drawing.Size(216, 34)
    Me.BTN_Yphresies_Uncheck.TabIndex = 5
    Me.BTN_Yphresies_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
    '
    'BTN_Yphresies_Check
    '
    Me.BTN_Yphresies_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.BTN_Yphresies_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Yphresies_Check.ImageOptions.Image"), System.Drawing.Image)
    Me.BTN_Yphresies_Check.Location = New System.Drawing.Point(9, 244)
    Me.BTN_Yphresies_Check.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.BTN_Yphresies_Check.Name = "BTN_Yphresies_Check"
    Me.BTN_Yphresies_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
    Me.BTN_Yphresies_Check.Size = New System.Drawing.Size(216, 34)
    Me.BTN_Yphresies_Check.TabIndex = 4
    Me.BTN_Yphresies_Check.Text = "Επιλογή Τιμών Λίστας"
    '
    'SearchControl_Yphresies
    '
    Me.SearchControl_Yphresies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SearchControl_Yphresies.Client = Me.CHK_LB_Yphresies
    Me.SearchControl_Yphresies.Location = New System.Drawing.Point(76, 9)
    Me.SearchControl_Yphresies.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.SearchControl_Yphresies.MenuManager = Me.RibbonControl1
    Me.SearchControl_Yphresies.Name = "SearchControl_Yphresies"
    Me.SearchControl_Yphresies.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
    Me.SearchControl_Yphresies.Properties.Appearance.Options.UseBackColor = True
    Me.SearchControl_Yphresies.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
    Me.SearchControl_Yphresies.Properties.Client = Me.CHK_LB_Yphresies
    Me.SearchControl_Yphresies.Size = New System.Drawing.Size(382, 26)
    Me.SearchControl_Yphresies.TabIndex = 2
    '
    'CHK_LB_Yphresies
    '
    Me.CHK_LB_Yphresies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CHK_LB_Yphresies.CheckOnClick = True
    Me.CHK_LB_Yphresies.Location = New System.Drawing.Point(9, 47)
    Me.CHK_LB_Yphresies.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.CHK_LB_Yphresies.Name = "CHK_LB_Yphresies"
    Me.CHK_LB_Yphresies.Size = New System.Drawing.Size(450, 196)
    Me.CHK_LB_Yphresies.TabIndex = 0
    '
    'LabelControl1
    '
    Me.LabelControl1.Location = New System.Drawing.Point(12, 16)
    Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.LabelControl1.Name = "LabelControl1"
    Me.LabelControl1.Size = New System.Drawing.Size(56, 19)
    Me.LabelControl1.TabIndex = 2
    Me.LabelControl1.Text = "Φίλτρο:"
    '
    'BarStaticItem3
    '
    Me.BarStaticItem3.Caption = "Υπηρεσίες:"
    Me.BarStaticItem3.Id = 226
    Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
    Me.BarStaticItem3.Name = "BarStaticItem3"
    Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
    '
    'RibbonPage1
    '
    Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.Επι})
    Me.RibbonPage1.Name = "RibbonPage1"
    Me.RibbonPage1.Text = "Αναζήτηση"
    '
    'RibbonPageGroup1
    '
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem3)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.Popup_Yphresies)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem9)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem10)
    Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.OneRow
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
    'RibbonPage3
    '
    Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
    Me.RibbonPage3.Name = "RibbonPage3"
    Me.RibbonPage3.Text = "Επιλογές"
    '
    'RibbonPageGroup3
    '
    Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Sxolia_Memo)
    Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
    '
    'RibbonPage2
    '
    Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
    Me.RibbonPage2.Name = "RibbonPage2"
    Me.RibbonPage2.Text = "Εξαγωγή Λίστας"
    '
    'RibbonPageGroup2
    '
    Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_XLS)
    Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_PDF)
    Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_DOC)
    Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
    '
    'REP_CHK_Pelates
    '
    Me.REP_CHK_Pelates.AutoHeight = False
    Me.REP_CHK_Pelates.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_CHK_Pelates.Name = "REP_CHK_Pelates"
    '
    'REP_CHK_Typoi_Eidwn
    '
    Me.REP_CHK_Typoi_Eidwn.AutoHeight = False
    Me.REP_CHK_Typoi_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_CHK_Typoi_Eidwn.DropDownRows = 15
    Me.REP_CHK_Typoi_Eidwn.Name = "REP_CHK_Typoi_Eidwn"
    Me.REP_CHK_Typoi_Eidwn.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
    '
    'REP_CHK_Omades_Eidwn
    '
    Me.REP_CHK_Omades_Eidwn.AutoHeight = False
    Me.REP_CHK_Omades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_CHK_Omades_Eidwn.Name = "REP_CHK_Omades_Eidwn"
    '
    'REP_CHK_YpoOmades_Eidwn
    '
    Me.REP_CHK_YpoOmades_Eidwn.AutoHeight = False
    Me.REP_CHK_YpoOmades_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_CHK_YpoOmades_Eidwn.Name = "REP_CHK_YpoOmades_Eidwn"
    '
    'REP_CHK_Syndromes
    '
    Me.REP_CHK_Syndromes.AutoHeight = False
    Me.REP_CHK_Syndromes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.REP_CHK_Syndromes.Name = "REP_CHK_Syndromes"
    '
    'RepositoryItemRadioGroup2
    '
    Me.RepositoryItemRadioGroup2.Columns = 1
    Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Όλες"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ενεργές"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Ανενεργές")})
    Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
    '
    'RepositoryItemLookUpEdit1
    '
    Me.RepositoryItemLookUpEdit1.AutoHeight = False
    Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
    '
    'RepositoryItemTextEdit1
    '
    Me.RepositoryItemTextEdit1.AutoHeight = False
    Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
    Me.RepositoryItemTextEdit1.ReadOnly = True
    '
    'PopupMenu_Email
    '
    Me.PopupMenu_Email.ItemLinks.Add(Me.BTN_Mail_PDF)
    Me.PopupMenu_Email.ItemLinks.Add(Me.BTN_Mail_XLS)
    Me.PopupMenu_Email.Name = "PopupMenu_Email"
    Me.PopupMenu_Email.Ribbon = Me.RibbonControl1
    '
    'PopupMenu_Analyze
    '
    Me.PopupMenu_Analyze.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
    Me.PopupMenu_Analyze.Name = "PopupMenu_Analyze"
    Me.PopupMenu_Analyze.Ribbon = Me.RibbonControl1
    '
    'PopupControlContainer1
    '
    Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.PopupControlContainer1.Location = New System.Drawing.Point(0, 0)
    Me.PopupControlContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.PopupControlContainer1.Name = "PopupControlContainer1"
    Me.PopupControlContainer1.Ribbon = Me.RibbonControl1
    Me.PopupControlContainer1.Size = New System.Drawing.Size(375, 190)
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
    Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 219)
    Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.SplitContainerControl1.Name = "SplitContainerControl1"
    '
    'SplitContainerControl1.Panel1
    '
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Yphresies)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
    Me.SplitContainerControl1.Panel1.Text = "Panel1"
    Me.SplitContainerControl1.Panel2.Text = "Panel2"
    Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
    Me.SplitContainerControl1.Size = New System.Drawing.Size(2416, 825)
    Me.SplitContainerControl1.SplitterPosition = 622
    Me.SplitContainerControl1.TabIndex = 5
    '
    'Yphresies_Kerdos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(2416, 1044)
    Me.Controls.Add(Me.SplitContainerControl1)
    Me.Controls.Add(Me.RibbonControl1)
    Me.Controls.Add(Me.PopupControlContainer1)
    Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
    Me.IconOptions.Image = CType(resources.GetObject("Yphresies_Kerdos.IconOptions.Image"), System.Drawing.Image)
    Me.IconOptions.LargeImage = CType(resources.GetObject("Yphresies_Kerdos.IconOptions.LargeImage"), System.Drawing.Image)
    Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.Name = "Yphresies_Kerdos"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Στατιστικό Ανανεώσεων Ανά Έτος"
    CType(Me.GV_Ananewseis, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupContainerControl_Yphresies, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PopupContainerControl_Yphresies.ResumeLayout(False)
    Me.PopupContainerControl_Yphresies.PerformLayout()
    CType(Me.SearchControl_Yphresies.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CHK_LB_Yphresies, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_CHK_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_CHK_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_CHK_Omades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_CHK_YpoOmades_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.REP_CHK_Syndromes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupMenu_Email, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupMenu_Analyze, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerControl1.Panel1.ResumeLayout(False)
    CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerControl1.ResumeLayout(False)
    CType(Me.RichEditBarController1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
