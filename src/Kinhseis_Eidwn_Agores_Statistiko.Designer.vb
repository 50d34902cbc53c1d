Partial Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode3 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode4 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kinhseis_Eidwn_Agores_Statistiko))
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
        Me.View_Mhnes = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.View_Analysis_Kinhsh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.View_Analysis_Eidos = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.View_Days = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Date_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Date_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Combo_Date_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Date_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Popup_Promhtheytes = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Promhtheytes = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Promhtheytes = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Promhtheytes_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Promhtheytes_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Promhtheytes = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Promhtheytes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Popup_Ypoomades = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Ypoomades = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Ypoomades = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Ypoomades_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Ypoomades_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Ypoomades = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Ypoomades = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Popup_Kataskeyastes = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Kataskeyastes = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Kataskeyastes = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Kataskeyastes_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Kataskeyastes_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Kataskeyastes = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Kataskeyastes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Popup_Typoi_Eidwn = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Typoi_Eidwn = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Typoi_Eidwn = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Typoi_Eidwn_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Typoi_Eidwn_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Typoi_Eidwn = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Typoi_Eidwn = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Popup_Omades = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Omades = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Omades = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Omades_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Omades_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Omades = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Omades = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.Popup_Katasthmata = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Katasthmata = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Katasthmata = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Katasthmata_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Katasthmata_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Katasthmata = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Katasthmata = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.Popup_Apothikes = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Apothikes = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Apothikes_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Apothikes_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Apothikes = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Apothikes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Layout_Restore = New DevExpress.XtraBars.BarButtonItem()
        Me.CHK_Merge = New DevExpress.XtraBars.BarCheckItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Ε = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        CType(Me.View_Mhnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.View_Analysis_Kinhsh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.View_Analysis_Eidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.View_Days, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Promhtheytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Promhtheytes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Promhtheytes.SuspendLayout()
        CType(Me.SearchControl_Promhtheytes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Promhtheytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Ypoomades.SuspendLayout()
        CType(Me.SearchControl_Ypoomades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Kataskeyastes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Kataskeyastes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Kataskeyastes.SuspendLayout()
        CType(Me.SearchControl_Kataskeyastes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Kataskeyastes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Typoi_Eidwn.SuspendLayout()
        CType(Me.SearchControl_Typoi_Eidwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Omades.SuspendLayout()
        CType(Me.SearchControl_Omades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Katasthmata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Katasthmata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Katasthmata.SuspendLayout()
        CType(Me.SearchControl_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Katasthmata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Apothikes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Apothikes.SuspendLayout()
        CType(Me.SearchControl_Apothikes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Apothikes, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'View_Mhnes
        '
        Me.View_Mhnes.DetailHeight = 1182
        Me.View_Mhnes.GridControl = Me.Grid_List
        Me.View_Mhnes.Name = "View_Mhnes"
        Me.View_Mhnes.OptionsEditForm.PopupEditFormWidth = 2700
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(9, 10, 9, 10)
        GridLevelNode1.LevelTemplate = Me.View_Mhnes
        GridLevelNode2.LevelTemplate = Me.View_Days
        GridLevelNode2.RelationName = "Level_Days"
        GridLevelNode1.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        GridLevelNode1.RelationName = "Level_Mhnes"
        GridLevelNode3.LevelTemplate = Me.View_Analysis_Kinhsh
        GridLevelNode3.RelationName = "Level_Analysis_Kinhsh"
        GridLevelNode4.LevelTemplate = Me.View_Analysis_Eidos
        GridLevelNode4.RelationName = "Level_Analysis_Eidos"
        Me.Grid_List.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode3, GridLevelNode4})
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(9, 10, 9, 10)
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.Grid_List.Size = New System.Drawing.Size(1876, 564)
        Me.Grid_List.TabIndex = 11
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.View_Analysis_Kinhsh, Me.View_Analysis_Eidos, Me.GV_List, Me.View_Days, Me.View_Mhnes})
        '
        'View_Analysis_Kinhsh
        '
        Me.View_Analysis_Kinhsh.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.View_Analysis_Kinhsh.GridControl = Me.Grid_List
        Me.View_Analysis_Kinhsh.Name = "View_Analysis_Kinhsh"
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        '
        'View_Analysis_Eidos
        '
        Me.View_Analysis_Eidos.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand2})
        Me.View_Analysis_Eidos.GridControl = Me.Grid_List
        Me.View_Analysis_Eidos.Name = "View_Analysis_Eidos"
        '
        'GridBand2
        '
        Me.GridBand2.Caption = "GridBand2"
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.VisibleIndex = 0
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 1182
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 2700
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'View_Days
        '
        Me.View_Days.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand3})
        Me.View_Days.GridControl = Me.Grid_List
        Me.View_Days.Name = "View_Days"
        '
        'GridBand3
        '
        Me.GridBand3.Caption = "GridBand3"
        Me.GridBand3.Name = "GridBand3"
        Me.GridBand3.VisibleIndex = 0
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.Find_Type, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.LUE_Row_Filter, Me.BarStaticItem3, Me.BarStaticItem4, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem8, Me.BarStaticItem10, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BarStaticItem5, Me.BarStaticItem11, Me.BarStaticItem12, Me.BarStaticItem13, Me.Combo_Date_Apo, Me.Combo_Date_Ews, Me.Popup_Promhtheytes, Me.Popup_Ypoomades, Me.Popup_Kataskeyastes, Me.Popup_Typoi_Eidwn, Me.Popup_Omades, Me.Popup_Katasthmata, Me.BarStaticItem1, Me.Popup_Apothikes, Me.BTN_Layout_Restore, Me.CHK_Merge})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 168
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Layout_Restore, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.CHK_Merge)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.REP_Date_Apo, Me.REP_Date_Ews, Me.REP_Popup_Promhtheytes, Me.REP_Popup_Ypoomades, Me.REP_Popup_Kataskeyastes, Me.REP_Popup_Typoi_Eidwn, Me.REP_Popup_Omades, Me.REP_Popup_Katasthmata, Me.RepositoryItemPopupContainerEdit1})
        Me.RibbonControl1.Size = New System.Drawing.Size(1876, 150)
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
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτε" &
    "λέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτ" &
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
        Me.Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.All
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
        Me.Chk_Show_Row_Filters.Enabled = False
        Me.Chk_Show_Row_Filters.Id = 49
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.All
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip6
        '
        'Find_Type
        '
        Me.Find_Type.Caption = "BarEditItem2"
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup1
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 92
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip7
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        Me.RepositoryItemRadioGroup1.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BTN_Save_Filter
        '
        Me.BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        Me.BTN_Save_Filter.Id = 105
        Me.BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Save_Filter.Name = "BTN_Save_Filter"
        Me.BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTN_Delete_Filter
        '
        Me.BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        Me.BTN_Delete_Filter.Id = 106
        Me.BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        Me.BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 108
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip8
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Προμηθευτές:"
        Me.BarStaticItem3.Id = 113
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Τύποι Ειδών:"
        Me.BarStaticItem4.Id = 114
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Id = 116
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "Ομάδες Ειδών"
        Me.BarStaticItem7.Id = 121
        Me.BarStaticItem7.ImageOptions.Image = CType(resources.GetObject("BarStaticItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem7.Name = "BarStaticItem7"
        Me.BarStaticItem7.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Υποομάδες Ειδών"
        Me.BarStaticItem8.Id = 122
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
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
        Me.Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip9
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
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Κατασκευαστές:"
        Me.BarStaticItem5.Id = 128
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Caption = "Καταστήματα"
        Me.BarStaticItem11.Id = 132
        Me.BarStaticItem11.ImageOptions.Image = CType(resources.GetObject("BarStaticItem11.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem11.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem11.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem11.Name = "BarStaticItem11"
        Me.BarStaticItem11.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem12
        '
        Me.BarStaticItem12.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem12.Id = 149
        Me.BarStaticItem12.ImageOptions.Image = CType(resources.GetObject("BarStaticItem12.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem12.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem12.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem12.Name = "BarStaticItem12"
        Me.BarStaticItem12.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarStaticItem13
        '
        Me.BarStaticItem13.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem13.Id = 150
        Me.BarStaticItem13.ImageOptions.Image = CType(resources.GetObject("BarStaticItem13.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem13.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem13.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem13.Name = "BarStaticItem13"
        Me.BarStaticItem13.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'Combo_Date_Apo
        '
        Me.Combo_Date_Apo.Edit = Me.REP_Date_Apo
        Me.Combo_Date_Apo.EditWidth = 100
        Me.Combo_Date_Apo.Id = 151
        Me.Combo_Date_Apo.Name = "Combo_Date_Apo"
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
        Me.Combo_Date_Ews.Id = 152
        Me.Combo_Date_Ews.Name = "Combo_Date_Ews"
        '
        'REP_Date_Ews
        '
        Me.REP_Date_Ews.AutoHeight = False
        Me.REP_Date_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Date_Ews.Name = "REP_Date_Ews"
        '
        'Popup_Promhtheytes
        '
        Me.Popup_Promhtheytes.Edit = Me.REP_Popup_Promhtheytes
        Me.Popup_Promhtheytes.EditWidth = 200
        Me.Popup_Promhtheytes.Id = 154
        Me.Popup_Promhtheytes.Name = "Popup_Promhtheytes"
        '
        'REP_Popup_Promhtheytes
        '
        Me.REP_Popup_Promhtheytes.AutoHeight = False
        Me.REP_Popup_Promhtheytes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Promhtheytes.Name = "REP_Popup_Promhtheytes"
        Me.REP_Popup_Promhtheytes.PopupControl = Me.PopupContainerControl_Promhtheytes
        '
        'PopupContainerControl_Promhtheytes
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Promhtheytes, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Promhtheytes.Controls.Add(Me.BTN_Promhtheytes_Uncheck)
        Me.PopupContainerControl_Promhtheytes.Controls.Add(Me.BTN_Promhtheytes_Check)
        Me.PopupContainerControl_Promhtheytes.Controls.Add(Me.SearchControl_Promhtheytes)
        Me.PopupContainerControl_Promhtheytes.Controls.Add(Me.LabelControl1)
        Me.PopupContainerControl_Promhtheytes.Controls.Add(Me.CHK_LB_Promhtheytes)
        Me.PopupContainerControl_Promhtheytes.Location = New System.Drawing.Point(59, 70)
        Me.PopupContainerControl_Promhtheytes.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Promhtheytes.Name = "PopupContainerControl_Promhtheytes"
        Me.PopupContainerControl_Promhtheytes.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Promhtheytes.TabIndex = 3
        '
        'BTN_Promhtheytes_Uncheck
        '
        Me.BTN_Promhtheytes_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Promhtheytes_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Promhtheytes_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Promhtheytes_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Promhtheytes_Uncheck.Name = "BTN_Promhtheytes_Uncheck"
        Me.BTN_Promhtheytes_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Promhtheytes_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Promhtheytes_Uncheck.TabIndex = 5
        Me.BTN_Promhtheytes_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Promhtheytes_Check
        '
        Me.BTN_Promhtheytes_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Promhtheytes_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Promhtheytes_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Promhtheytes_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Promhtheytes_Check.Name = "BTN_Promhtheytes_Check"
        Me.BTN_Promhtheytes_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Promhtheytes_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Promhtheytes_Check.TabIndex = 4
        Me.BTN_Promhtheytes_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Promhtheytes
        '
        Me.SearchControl_Promhtheytes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Promhtheytes.Client = Me.CHK_LB_Promhtheytes
        Me.SearchControl_Promhtheytes.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Promhtheytes.MenuManager = Me.RibbonControl1
        Me.SearchControl_Promhtheytes.Name = "SearchControl_Promhtheytes"
        Me.SearchControl_Promhtheytes.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Promhtheytes.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Promhtheytes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Promhtheytes.Properties.Client = Me.CHK_LB_Promhtheytes
        Me.SearchControl_Promhtheytes.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Promhtheytes.TabIndex = 2
        '
        'CHK_LB_Promhtheytes
        '
        Me.CHK_LB_Promhtheytes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Promhtheytes.CheckOnClick = True
        Me.CHK_LB_Promhtheytes.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Promhtheytes.Name = "CHK_LB_Promhtheytes"
        Me.CHK_LB_Promhtheytes.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Promhtheytes.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Φίλτρο:"
        '
        'Popup_Ypoomades
        '
        Me.Popup_Ypoomades.Edit = Me.REP_Popup_Ypoomades
        Me.Popup_Ypoomades.EditWidth = 200
        Me.Popup_Ypoomades.Id = 155
        Me.Popup_Ypoomades.Name = "Popup_Ypoomades"
        '
        'REP_Popup_Ypoomades
        '
        Me.REP_Popup_Ypoomades.AutoHeight = False
        Me.REP_Popup_Ypoomades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Ypoomades.Name = "REP_Popup_Ypoomades"
        Me.REP_Popup_Ypoomades.PopupControl = Me.PopupContainerControl_Ypoomades
        '
        'PopupContainerControl_Ypoomades
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Ypoomades, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Ypoomades.Controls.Add(Me.BTN_Ypoomades_Uncheck)
        Me.PopupContainerControl_Ypoomades.Controls.Add(Me.BTN_Ypoomades_Check)
        Me.PopupContainerControl_Ypoomades.Controls.Add(Me.SearchControl_Ypoomades)
        Me.PopupContainerControl_Ypoomades.Controls.Add(Me.LabelControl2)
        Me.PopupContainerControl_Ypoomades.Controls.Add(Me.CHK_LB_Ypoomades)
        Me.PopupContainerControl_Ypoomades.Location = New System.Drawing.Point(59, 266)
        Me.PopupContainerControl_Ypoomades.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Ypoomades.Name = "PopupContainerControl_Ypoomades"
        Me.PopupContainerControl_Ypoomades.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Ypoomades.TabIndex = 4
        '
        'BTN_Ypoomades_Uncheck
        '
        Me.BTN_Ypoomades_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Ypoomades_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Ypoomades_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Ypoomades_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Ypoomades_Uncheck.Name = "BTN_Ypoomades_Uncheck"
        Me.BTN_Ypoomades_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Ypoomades_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Ypoomades_Uncheck.TabIndex = 5
        Me.BTN_Ypoomades_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Ypoomades_Check
        '
        Me.BTN_Ypoomades_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Ypoomades_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Ypoomades_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Ypoomades_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Ypoomades_Check.Name = "BTN_Ypoomades_Check"
        Me.BTN_Ypoomades_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Ypoomades_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Ypoomades_Check.TabIndex = 4
        Me.BTN_Ypoomades_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Ypoomades
        '
        Me.SearchControl_Ypoomades.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Ypoomades.Client = Me.CHK_LB_Ypoomades
        Me.SearchControl_Ypoomades.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Ypoomades.MenuManager = Me.RibbonControl1
        Me.SearchControl_Ypoomades.Name = "SearchControl_Ypoomades"
        Me.SearchControl_Ypoomades.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Ypoomades.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Ypoomades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Ypoomades.Properties.Client = Me.CHK_LB_Ypoomades
        Me.SearchControl_Ypoomades.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Ypoomades.TabIndex = 2
        '
        'CHK_LB_Ypoomades
        '
        Me.CHK_LB_Ypoomades.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Ypoomades.CheckOnClick = True
        Me.CHK_LB_Ypoomades.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Ypoomades.Name = "CHK_LB_Ypoomades"
        Me.CHK_LB_Ypoomades.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Ypoomades.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Φίλτρο:"
        '
        'Popup_Kataskeyastes
        '
        Me.Popup_Kataskeyastes.Edit = Me.REP_Popup_Kataskeyastes
        Me.Popup_Kataskeyastes.EditWidth = 200
        Me.Popup_Kataskeyastes.Id = 156
        Me.Popup_Kataskeyastes.Name = "Popup_Kataskeyastes"
        '
        'REP_Popup_Kataskeyastes
        '
        Me.REP_Popup_Kataskeyastes.AutoHeight = False
        Me.REP_Popup_Kataskeyastes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Kataskeyastes.Name = "REP_Popup_Kataskeyastes"
        Me.REP_Popup_Kataskeyastes.PopupControl = Me.PopupContainerControl_Kataskeyastes
        '
        'PopupContainerControl_Kataskeyastes
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Kataskeyastes, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Kataskeyastes.Controls.Add(Me.BTN_Kataskeyastes_Uncheck)
        Me.PopupContainerControl_Kataskeyastes.Controls.Add(Me.BTN_Kataskeyastes_Check)
        Me.PopupContainerControl_Kataskeyastes.Controls.Add(Me.SearchControl_Kataskeyastes)
        Me.PopupContainerControl_Kataskeyastes.Controls.Add(Me.LabelControl3)
        Me.PopupContainerControl_Kataskeyastes.Controls.Add(Me.CHK_LB_Kataskeyastes)
        Me.PopupContainerControl_Kataskeyastes.Location = New System.Drawing.Point(377, 70)
        Me.PopupContainerControl_Kataskeyastes.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Kataskeyastes.Name = "PopupContainerControl_Kataskeyastes"
        Me.PopupContainerControl_Kataskeyastes.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Kataskeyastes.TabIndex = 6
        '
        'BTN_Kataskeyastes_Uncheck
        '
        Me.BTN_Kataskeyastes_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Kataskeyastes_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Kataskeyastes_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Kataskeyastes_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Kataskeyastes_Uncheck.Name = "BTN_Kataskeyastes_Uncheck"
        Me.BTN_Kataskeyastes_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Kataskeyastes_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Kataskeyastes_Uncheck.TabIndex = 5
        Me.BTN_Kataskeyastes_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Kataskeyastes_Check
        '
        Me.BTN_Kataskeyastes_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Kataskeyastes_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Kataskeyastes_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Kataskeyastes_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Kataskeyastes_Check.Name = "BTN_Kataskeyastes_Check"
        Me.BTN_Kataskeyastes_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Kataskeyastes_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Kataskeyastes_Check.TabIndex = 4
        Me.BTN_Kataskeyastes_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Kataskeyastes
        '
        Me.SearchControl_Kataskeyastes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Kataskeyastes.Client = Me.CHK_LB_Kataskeyastes
        Me.SearchControl_Kataskeyastes.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Kataskeyastes.MenuManager = Me.RibbonControl1
        Me.SearchControl_Kataskeyastes.Name = "SearchControl_Kataskeyastes"
        Me.SearchControl_Kataskeyastes.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Kataskeyastes.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Kataskeyastes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Kataskeyastes.Properties.Client = Me.CHK_LB_Kataskeyastes
        Me.SearchControl_Kataskeyastes.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Kataskeyastes.TabIndex = 2
        '
        'CHK_LB_Kataskeyastes
        '
        Me.CHK_LB_Kataskeyastes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Kataskeyastes.CheckOnClick = True
        Me.CHK_LB_Kataskeyastes.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Kataskeyastes.Name = "CHK_LB_Kataskeyastes"
        Me.CHK_LB_Kataskeyastes.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Kataskeyastes.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Φίλτρο:"
        '
        'Popup_Typoi_Eidwn
        '
        Me.Popup_Typoi_Eidwn.Edit = Me.REP_Popup_Typoi_Eidwn
        Me.Popup_Typoi_Eidwn.EditWidth = 200
        Me.Popup_Typoi_Eidwn.Id = 157
        Me.Popup_Typoi_Eidwn.Name = "Popup_Typoi_Eidwn"
        '
        'REP_Popup_Typoi_Eidwn
        '
        Me.REP_Popup_Typoi_Eidwn.AutoHeight = False
        Me.REP_Popup_Typoi_Eidwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Typoi_Eidwn.Name = "REP_Popup_Typoi_Eidwn"
        Me.REP_Popup_Typoi_Eidwn.PopupControl = Me.PopupContainerControl_Typoi_Eidwn
        '
        'PopupContainerControl_Typoi_Eidwn
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Typoi_Eidwn, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Typoi_Eidwn.Controls.Add(Me.BTN_Typoi_Eidwn_Uncheck)
        Me.PopupContainerControl_Typoi_Eidwn.Controls.Add(Me.BTN_Typoi_Eidwn_Check)
        Me.PopupContainerControl_Typoi_Eidwn.Controls.Add(Me.SearchControl_Typoi_Eidwn)
        Me.PopupContainerControl_Typoi_Eidwn.Controls.Add(Me.LabelControl4)
        Me.PopupContainerControl_Typoi_Eidwn.Controls.Add(Me.CHK_LB_Typoi_Eidwn)
        Me.PopupContainerControl_Typoi_Eidwn.Location = New System.Drawing.Point(695, 70)
        Me.PopupContainerControl_Typoi_Eidwn.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Typoi_Eidwn.Name = "PopupContainerControl_Typoi_Eidwn"
        Me.PopupContainerControl_Typoi_Eidwn.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Typoi_Eidwn.TabIndex = 7
        '
        'BTN_Typoi_Eidwn_Uncheck
        '
        Me.BTN_Typoi_Eidwn_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Typoi_Eidwn_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Typoi_Eidwn_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Typoi_Eidwn_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Typoi_Eidwn_Uncheck.Name = "BTN_Typoi_Eidwn_Uncheck"
        Me.BTN_Typoi_Eidwn_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Typoi_Eidwn_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Typoi_Eidwn_Uncheck.TabIndex = 5
        Me.BTN_Typoi_Eidwn_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Typoi_Eidwn_Check
        '
        Me.BTN_Typoi_Eidwn_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Typoi_Eidwn_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Typoi_Eidwn_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Typoi_Eidwn_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Typoi_Eidwn_Check.Name = "BTN_Typoi_Eidwn_Check"
        Me.BTN_Typoi_Eidwn_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Typoi_Eidwn_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Typoi_Eidwn_Check.TabIndex = 4
        Me.BTN_Typoi_Eidwn_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Typoi_Eidwn
        '
        Me.SearchControl_Typoi_Eidwn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Typoi_Eidwn.Client = Me.CHK_LB_Typoi_Eidwn
        Me.SearchControl_Typoi_Eidwn.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Typoi_Eidwn.MenuManager = Me.RibbonControl1
        Me.SearchControl_Typoi_Eidwn.Name = "SearchControl_Typoi_Eidwn"
        Me.SearchControl_Typoi_Eidwn.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Typoi_Eidwn.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Typoi_Eidwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Typoi_Eidwn.Properties.Client = Me.CHK_LB_Typoi_Eidwn
        Me.SearchControl_Typoi_Eidwn.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Typoi_Eidwn.TabIndex = 2
        '
        'CHK_LB_Typoi_Eidwn
        '
        Me.CHK_LB_Typoi_Eidwn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Typoi_Eidwn.CheckOnClick = True
        Me.CHK_LB_Typoi_Eidwn.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Typoi_Eidwn.Name = "CHK_LB_Typoi_Eidwn"
        Me.CHK_LB_Typoi_Eidwn.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Typoi_Eidwn.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Φίλτρο:"
        '
        'Popup_Omades
        '
        Me.Popup_Omades.Edit = Me.REP_Popup_Omades
        Me.Popup_Omades.EditWidth = 200
        Me.Popup_Omades.Id = 158
        Me.Popup_Omades.Name = "Popup_Omades"
        '
        'REP_Popup_Omades
        '
        Me.REP_Popup_Omades.AutoHeight = False
        Me.REP_Popup_Omades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Omades.Name = "REP_Popup_Omades"
        Me.REP_Popup_Omades.PopupControl = Me.PopupContainerControl_Omades
        '
        'PopupContainerControl_Omades
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Omades, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Omades.Controls.Add(Me.BTN_Omades_Uncheck)
        Me.PopupContainerControl_Omades.Controls.Add(Me.BTN_Omades_Check)
        Me.PopupContainerControl_Omades.Controls.Add(Me.SearchControl_Omades)
        Me.PopupContainerControl_Omades.Controls.Add(Me.LabelControl5)
        Me.PopupContainerControl_Omades.Controls.Add(Me.CHK_LB_Omades)
        Me.PopupContainerControl_Omades.Location = New System.Drawing.Point(1013, 70)
        Me.PopupContainerControl_Omades.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Omades.Name = "PopupContainerControl_Omades"
        Me.PopupContainerControl_Omades.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Omades.TabIndex = 8
        '
        'BTN_Omades_Uncheck
        '
        Me.BTN_Omades_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Omades_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Omades_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Omades_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Omades_Uncheck.Name = "BTN_Omades_Uncheck"
        Me.BTN_Omades_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Omades_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Omades_Uncheck.TabIndex = 5
        Me.BTN_Omades_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Omades_Check
        '
        Me.BTN_Omades_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Omades_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Omades_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Omades_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Omades_Check.Name = "BTN_Omades_Check"
        Me.BTN_Omades_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Omades_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Omades_Check.TabIndex = 4
        Me.BTN_Omades_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Omades
        '
        Me.SearchControl_Omades.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Omades.Client = Me.CHK_LB_Omades
        Me.SearchControl_Omades.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Omades.MenuManager = Me.RibbonControl1
        Me.SearchControl_Omades.Name = "SearchControl_Omades"
        Me.SearchControl_Omades.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Omades.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Omades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Omades.Properties.Client = Me.CHK_LB_Omades
        Me.SearchControl_Omades.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Omades.TabIndex = 2
        '
        'CHK_LB_Omades
        '
        Me.CHK_LB_Omades.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Omades.CheckOnClick = True
        Me.CHK_LB_Omades.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Omades.Name = "CHK_LB_Omades"
        Me.CHK_LB_Omades.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Omades.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Φίλτρο:"
        '
        'Popup_Katasthmata
        '
        Me.Popup_Katasthmata.Edit = Me.REP_Popup_Katasthmata
        Me.Popup_Katasthmata.EditWidth = 200
        Me.Popup_Katasthmata.Id = 159
        Me.Popup_Katasthmata.Name = "Popup_Katasthmata"
        '
        'REP_Popup_Katasthmata
        '
        Me.REP_Popup_Katasthmata.AutoHeight = False
        Me.REP_Popup_Katasthmata.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Popup_Katasthmata.Name = "REP_Popup_Katasthmata"
        Me.REP_Popup_Katasthmata.PopupControl = Me.PopupContainerControl_Katasthmata
        '
        'PopupContainerControl_Katasthmata
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Katasthmata, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Katasthmata.Controls.Add(Me.BTN_Katasthmata_Uncheck)
        Me.PopupContainerControl_Katasthmata.Controls.Add(Me.BTN_Katasthmata_Check)
        Me.PopupContainerControl_Katasthmata.Controls.Add(Me.SearchControl_Katasthmata)
        Me.PopupContainerControl_Katasthmata.Controls.Add(Me.LabelControl6)
        Me.PopupContainerControl_Katasthmata.Controls.Add(Me.CHK_LB_Katasthmata)
        Me.PopupContainerControl_Katasthmata.Location = New System.Drawing.Point(377, 266)
        Me.PopupContainerControl_Katasthmata.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Katasthmata.Name = "PopupContainerControl_Katasthmata"
        Me.PopupContainerControl_Katasthmata.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Katasthmata.TabIndex = 9
        '
        'BTN_Katasthmata_Uncheck
        '
        Me.BTN_Katasthmata_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Katasthmata_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Katasthmata_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Katasthmata_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Katasthmata_Uncheck.Name = "BTN_Katasthmata_Uncheck"
        Me.BTN_Katasthmata_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Katasthmata_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Katasthmata_Uncheck.TabIndex = 5
        Me.BTN_Katasthmata_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Katasthmata_Check
        '
        Me.BTN_Katasthmata_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Katasthmata_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Katasthmata_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Katasthmata_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Katasthmata_Check.Name = "BTN_Katasthmata_Check"
        Me.BTN_Katasthmata_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Katasthmata_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Katasthmata_Check.TabIndex = 4
        Me.BTN_Katasthmata_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Katasthmata
        '
        Me.SearchControl_Katasthmata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Katasthmata.Client = Me.CHK_LB_Katasthmata
        Me.SearchControl_Katasthmata.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Katasthmata.MenuManager = Me.RibbonControl1
        Me.SearchControl_Katasthmata.Name = "SearchControl_Katasthmata"
        Me.SearchControl_Katasthmata.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Katasthmata.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Katasthmata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Katasthmata.Properties.Client = Me.CHK_LB_Katasthmata
        Me.SearchControl_Katasthmata.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Katasthmata.TabIndex = 2
        '
        'CHK_LB_Katasthmata
        '
        Me.CHK_LB_Katasthmata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Katasthmata.CheckOnClick = True
        Me.CHK_LB_Katasthmata.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Katasthmata.Name = "CHK_LB_Katasthmata"
        Me.CHK_LB_Katasthmata.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Katasthmata.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Φίλτρο:"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Αποθήκες"
        Me.BarStaticItem1.Id = 160
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'Popup_Apothikes
        '
        Me.Popup_Apothikes.Edit = Me.RepositoryItemPopupContainerEdit1
        Me.Popup_Apothikes.EditWidth = 200
        Me.Popup_Apothikes.Id = 161
        Me.Popup_Apothikes.Name = "Popup_Apothikes"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        Me.RepositoryItemPopupContainerEdit1.PopupControl = Me.PopupContainerControl_Apothikes
        '
        'PopupContainerControl_Apothikes
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.PopupContainerControl_Apothikes, DevExpress.Utils.DefaultBoolean.[Default])
        Me.PopupContainerControl_Apothikes.Controls.Add(Me.BTN_Apothikes_Uncheck)
        Me.PopupContainerControl_Apothikes.Controls.Add(Me.BTN_Apothikes_Check)
        Me.PopupContainerControl_Apothikes.Controls.Add(Me.SearchControl_Apothikes)
        Me.PopupContainerControl_Apothikes.Controls.Add(Me.LabelControl7)
        Me.PopupContainerControl_Apothikes.Controls.Add(Me.CHK_LB_Apothikes)
        Me.PopupContainerControl_Apothikes.Location = New System.Drawing.Point(695, 266)
        Me.PopupContainerControl_Apothikes.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Apothikes.Name = "PopupContainerControl_Apothikes"
        Me.PopupContainerControl_Apothikes.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Apothikes.TabIndex = 10
        '
        'BTN_Apothikes_Uncheck
        '
        Me.BTN_Apothikes_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Apothikes_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Apothikes_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Apothikes_Uncheck.Location = New System.Drawing.Point(162, 167)
        Me.BTN_Apothikes_Uncheck.Name = "BTN_Apothikes_Uncheck"
        Me.BTN_Apothikes_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Apothikes_Uncheck.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Apothikes_Uncheck.TabIndex = 5
        Me.BTN_Apothikes_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Apothikes_Check
        '
        Me.BTN_Apothikes_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Apothikes_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Apothikes_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Apothikes_Check.Location = New System.Drawing.Point(6, 167)
        Me.BTN_Apothikes_Check.Name = "BTN_Apothikes_Check"
        Me.BTN_Apothikes_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Apothikes_Check.Size = New System.Drawing.Size(144, 23)
        Me.BTN_Apothikes_Check.TabIndex = 4
        Me.BTN_Apothikes_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Apothikes
        '
        Me.SearchControl_Apothikes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Apothikes.Client = Me.CHK_LB_Apothikes
        Me.SearchControl_Apothikes.Location = New System.Drawing.Point(51, 6)
        Me.SearchControl_Apothikes.MenuManager = Me.RibbonControl1
        Me.SearchControl_Apothikes.Name = "SearchControl_Apothikes"
        Me.SearchControl_Apothikes.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Apothikes.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Apothikes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Apothikes.Properties.Client = Me.CHK_LB_Apothikes
        Me.SearchControl_Apothikes.Size = New System.Drawing.Size(255, 20)
        Me.SearchControl_Apothikes.TabIndex = 2
        '
        'CHK_LB_Apothikes
        '
        Me.CHK_LB_Apothikes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Apothikes.CheckOnClick = True
        Me.CHK_LB_Apothikes.Location = New System.Drawing.Point(6, 32)
        Me.CHK_LB_Apothikes.Name = "CHK_LB_Apothikes"
        Me.CHK_LB_Apothikes.Size = New System.Drawing.Size(300, 134)
        Me.CHK_LB_Apothikes.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Φίλτρο:"
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Caption = "Επαναφορά Layout"
        Me.BTN_Layout_Restore.Enabled = False
        Me.BTN_Layout_Restore.Id = 164
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip10
        '
        'CHK_Merge
        '
        Me.CHK_Merge.Caption = "Συγχώνευση Κελιών"
        Me.CHK_Merge.Id = 166
        Me.CHK_Merge.ImageOptions.Image = CType(resources.GetObject("CHK_Merge.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Merge.Name = "CHK_Merge"
        ToolTipTitleItem11.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = resources.GetString("ToolTipItem11.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.CHK_Merge.SuperTip = SuperToolTip11
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup1, Me.Ε, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Αναζήτηση"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem12)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem13)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Date_Apo)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Date_Ews)
        Me.RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Επιλογή Ημερομηνίας"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Popup_Promhtheytes)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Popup_Kataskeyastes)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Popup_Typoi_Eidwn)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem10)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup1.Text = "Επιλογές Αναζήτησης"
        '
        'Ε
        '
        Me.Ε.ItemLinks.Add(Me.BarStaticItem7)
        Me.Ε.ItemLinks.Add(Me.BarStaticItem8)
        Me.Ε.ItemLinks.Add(Me.Popup_Omades)
        Me.Ε.ItemLinks.Add(Me.Popup_Ypoomades)
        Me.Ε.ItemLinks.Add(Me.BarStaticItem11)
        Me.Ε.ItemLinks.Add(Me.BarStaticItem1)
        Me.Ε.ItemLinks.Add(Me.Popup_Katasthmata)
        Me.Ε.ItemLinks.Add(Me.Popup_Apothikes)
        Me.Ε.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.Ε.Name = "Ε"
        Me.Ε.Text = "Επιλογές Αναζήτησης"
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
        Me.RibbonPage2.Text = "Εξαγωγή Λίστας"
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
        Me.RepositoryItemLookUpEdit3.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Apothikes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Katasthmata)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Ypoomades)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Promhtheytes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Kataskeyastes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Typoi_Eidwn)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Omades)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1876, 564)
        Me.SplitContainerControl1.SplitterPosition = 415
        Me.SplitContainerControl1.TabIndex = 5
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
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        '
        'Kinhseis_Eidwn_Agores_Statistiko
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1876, 714)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.PopupControlContainer1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.IconOptions.Image = My.Resources.Resources.report_16x16
        Me.Name = "Kinhseis_Eidwn_Agores_Statistiko"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Αναφορές] Κινήσεις Ειδών - Από Αγορές (Στατιστικό)"
        CType(Me.View_Mhnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.View_Analysis_Kinhsh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.View_Analysis_Eidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.View_Days, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Date_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Promhtheytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Promhtheytes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Promhtheytes.ResumeLayout(False)
        Me.PopupContainerControl_Promhtheytes.PerformLayout()
        CType(Me.SearchControl_Promhtheytes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Promhtheytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Ypoomades.ResumeLayout(False)
        Me.PopupContainerControl_Ypoomades.PerformLayout()
        CType(Me.SearchControl_Ypoomades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Kataskeyastes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Kataskeyastes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Kataskeyastes.ResumeLayout(False)
        Me.PopupContainerControl_Kataskeyastes.PerformLayout()
        CType(Me.SearchControl_Kataskeyastes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Kataskeyastes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Typoi_Eidwn.ResumeLayout(False)
        Me.PopupContainerControl_Typoi_Eidwn.PerformLayout()
        CType(Me.SearchControl_Typoi_Eidwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Typoi_Eidwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Omades.ResumeLayout(False)
        Me.PopupContainerControl_Omades.PerformLayout()
        CType(Me.SearchControl_Omades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Katasthmata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Katasthmata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Katasthmata.ResumeLayout(False)
        Me.PopupContainerControl_Katasthmata.PerformLayout()
        CType(Me.SearchControl_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Katasthmata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Apothikes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Apothikes.ResumeLayout(False)
        Me.PopupContainerControl_Apothikes.PerformLayout()
        CType(Me.SearchControl_Apothikes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Apothikes, System.ComponentModel.ISupportInitialize).EndInit()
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
