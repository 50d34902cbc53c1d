Partial Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Telos_Etoimothtas))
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
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.CHK_Enable_Grouping_Fields = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Edit_Lista_Parastatikwn = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Chk_Edit_Lista_Parastatikwn = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Edit_Omades = New DevExpress.XtraBars.BarEditItem()
        Me.REP_CHK_Edit_Omades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.CHK_Edit_Ypoomades = New DevExpress.XtraBars.BarEditItem()
        Me.REP_CHK_Edit_Ypoomades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Find_Type = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.Popup_Pelates = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Popup_Pelates = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl_Pelates = New DevExpress.XtraEditors.PopupContainerControl()
        Me.BTN_Pelates_Uncheck = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pelates_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl_Pelates = New DevExpress.XtraEditors.SearchControl()
        Me.CHK_LB_Pelates = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.Επιλο = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Chk_Edit_Lista_Parastatikwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_CHK_Edit_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_CHK_Edit_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Pelates.SuspendLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(2758, 825)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 525
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 1200
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ImageOptions.Image = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Εύρος Ημερομηνιών"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(67, 66, 67, 66)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.DT_Hm_Ews, Me.BTN_Refresh, Me.BTN_Export_XLSX, Me.BTN_Export_PDF, Me.DT_Hm_Apo, Me.CHK_Enable_Grouping_Fields, Me.BTN_Restore_Layout, Me.Chk_Edit_Lista_Parastatikwn, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem3, Me.BarStaticItem4, Me.CHK_Edit_Omades, Me.BarStaticItem5, Me.CHK_Edit_Ypoomades, Me.BarStaticItem6, Me.BTN_Export_DOCX, Me.BarStaticItem7, Me.BarStaticItem8, Me.Chk_Show_Find, Me.Find_Type, Me.Chk_Show_Row_Filters, Me.Popup_Pelates, Me.LUE_Row_Filter, Me.Pull_Down_Menu_Filters, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BTN_Update_Filter, Me.BTN_Rename_Filter})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.RibbonControl1.MaxItemId = 102
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 742
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Επιλο, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_DT_Hm_Ews, Me.REP_DT_Hm_Apo, Me.REP_Chk_Edit_Lista_Parastatikwn, Me.REP_CHK_Edit_Omades, Me.REP_CHK_Edit_Ypoomades, Me.REP_Find_Type, Me.REP_Popup_Pelates, Me.REP_LUE_Row_Filter})
        Me.RibbonControl1.Size = New System.Drawing.Size(2758, 219)
        Me.RibbonControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'DT_Hm_Ews
        '
        Me.DT_Hm_Ews.Caption = "Ημερομηνία Έως: "
        Me.DT_Hm_Ews.Edit = Me.REP_DT_Hm_Ews
        Me.DT_Hm_Ews.EditValue = New Date(2022, 6, 24, 14, 38, 49, 892)
        Me.DT_Hm_Ews.EditWidth = 100
        Me.DT_Hm_Ews.Id = 2
        Me.DT_Hm_Ews.ImageOptions.LargeImage = CType(resources.GetObject("DT_Hm_Ews.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
        Me.DT_Hm_Ews.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'REP_DT_Hm_Ews
        '
        Me.REP_DT_Hm_Ews.AutoHeight = False
        Me.REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 11
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.LargeWidth = 80
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Αν" &
    "ανεώνει τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τι" &
    "ς επιλογές αναζήτησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 12
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip2
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 13
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip3
        '
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Caption = "Ημερομηνία Από:   "
        Me.DT_Hm_Apo.CaptionToEditorIndent = 0
        Me.DT_Hm_Apo.Edit = Me.REP_DT_Hm_Apo
        Me.DT_Hm_Apo.EditValue = New Date(2022, 6, 25, 9, 53, 58, 506)
        Me.DT_Hm_Apo.EditWidth = 100
        Me.DT_Hm_Apo.Id = 30
        Me.DT_Hm_Apo.ImageOptions.LargeImage = CType(resources.GetObject("DT_Hm_Apo.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
        Me.DT_Hm_Apo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'REP_DT_Hm_Apo
        '
        Me.REP_DT_Hm_Apo.AutoHeight = False
        Me.REP_DT_Hm_Apo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Apo.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Apo.Name = "REP_DT_Hm_Apo"
        '
        'CHK_Enable_Grouping_Fields
        '
        Me.CHK_Enable_Grouping_Fields.Caption = "Group Πεδίων"
        Me.CHK_Enable_Grouping_Fields.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Enable_Grouping_Fields.Id = 61
        Me.CHK_Enable_Grouping_Fields.ImageOptions.Image = CType(resources.GetObject("CHK_Enable_Grouping_Fields.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Fields.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Enable_Grouping_Fields.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Fields.Name = "CHK_Enable_Grouping_Fields"
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 75
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        SuperToolTip4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip4
        '
        'Chk_Edit_Lista_Parastatikwn
        '
        Me.Chk_Edit_Lista_Parastatikwn.Edit = Me.REP_Chk_Edit_Lista_Parastatikwn
        Me.Chk_Edit_Lista_Parastatikwn.EditWidth = 250
        Me.Chk_Edit_Lista_Parastatikwn.Id = 77
        Me.Chk_Edit_Lista_Parastatikwn.Name = "Chk_Edit_Lista_Parastatikwn"
        '
        'REP_Chk_Edit_Lista_Parastatikwn
        '
        Me.REP_Chk_Edit_Lista_Parastatikwn.AllowMultiSelect = True
        Me.REP_Chk_Edit_Lista_Parastatikwn.AutoHeight = False
        Me.REP_Chk_Edit_Lista_Parastatikwn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Chk_Edit_Lista_Parastatikwn.Name = "REP_Chk_Edit_Lista_Parastatikwn"
        Me.REP_Chk_Edit_Lista_Parastatikwn.SortOrder = System.Windows.Forms.SortOrder.Ascending
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Από Παραστατικά:"
        Me.BarStaticItem1.Id = 79
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem2.Id = 80
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem3.Id = 81
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Από Ομάδες:"
        Me.BarStaticItem4.Id = 82
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CHK_Edit_Omades
        '
        Me.CHK_Edit_Omades.Edit = Me.REP_CHK_Edit_Omades
        Me.CHK_Edit_Omades.EditWidth = 250
        Me.CHK_Edit_Omades.Enabled = False
        Me.CHK_Edit_Omades.Id = 83
        Me.CHK_Edit_Omades.Name = "CHK_Edit_Omades"
        '
        'REP_CHK_Edit_Omades
        '
        Me.REP_CHK_Edit_Omades.AutoHeight = False
        Me.REP_CHK_Edit_Omades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_CHK_Edit_Omades.Name = "REP_CHK_Edit_Omades"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Εξαίρεση Πελάτών:"
        Me.BarStaticItem5.Id = 84
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CHK_Edit_Ypoomades
        '
        Me.CHK_Edit_Ypoomades.Edit = Me.REP_CHK_Edit_Ypoomades
        Me.CHK_Edit_Ypoomades.EditWidth = 250
        Me.CHK_Edit_Ypoomades.Enabled = False
        Me.CHK_Edit_Ypoomades.Id = 85
        Me.CHK_Edit_Ypoomades.Name = "CHK_Edit_Ypoomades"
        '
        'REP_CHK_Edit_Ypoomades
        '
        Me.REP_CHK_Edit_Ypoomades.AutoHeight = False
        Me.REP_CHK_Edit_Ypoomades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_CHK_Edit_Ypoomades.Name = "REP_CHK_Edit_Ypoomades"
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "Από Υποομάδες:"
        Me.BarStaticItem6.Id = 87
        Me.BarStaticItem6.ImageOptions.Image = CType(resources.GetObject("BarStaticItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem6.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem6.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem6.Name = "BarStaticItem6"
        Me.BarStaticItem6.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 88
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip5
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Id = 89
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Id = 90
        Me.BarStaticItem8.Name = "BarStaticItem8"
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 91
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip6
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.REP_Find_Type
        Me.Find_Type.EditHeight = 57
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 92
        Me.Find_Type.Name = "Find_Type"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip7
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_Find_Type
        '
        Me.REP_Find_Type.Columns = 1
        Me.REP_Find_Type.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.REP_Find_Type.Name = "REP_Find_Type"
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 93
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip8
        '
        'Popup_Pelates
        '
        Me.Popup_Pelates.Edit = Me.REP_Popup_Pelates
        Me.Popup_Pelates.EditWidth = 250
        Me.Popup_Pelates.Id = 95
        Me.Popup_Pelates.Name = "Popup_Pelates"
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
        Me.PopupContainerControl_Pelates.Location = New System.Drawing.Point(51, 136)
        Me.PopupContainerControl_Pelates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PopupContainerControl_Pelates.MinimumSize = New System.Drawing.Size(468, 285)
        Me.PopupContainerControl_Pelates.Name = "PopupContainerControl_Pelates"
        Me.PopupContainerControl_Pelates.Size = New System.Drawing.Size(468, 285)
        Me.PopupContainerControl_Pelates.TabIndex = 2
        '
        'BTN_Pelates_Uncheck
        '
        Me.BTN_Pelates_Uncheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Pelates_Uncheck.ImageOptions.Image = CType(resources.GetObject("BTN_Pelates_Uncheck.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pelates_Uncheck.Location = New System.Drawing.Point(243, 250)
        Me.BTN_Pelates_Uncheck.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Pelates_Uncheck.Name = "BTN_Pelates_Uncheck"
        Me.BTN_Pelates_Uncheck.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pelates_Uncheck.Size = New System.Drawing.Size(216, 34)
        Me.BTN_Pelates_Uncheck.TabIndex = 5
        Me.BTN_Pelates_Uncheck.Text = "Αφαίρεση Τιμών (Όλων)"
        '
        'BTN_Pelates_Check
        '
        Me.BTN_Pelates_Check.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Pelates_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Pelates_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pelates_Check.Location = New System.Drawing.Point(9, 250)
        Me.BTN_Pelates_Check.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Pelates_Check.Name = "BTN_Pelates_Check"
        Me.BTN_Pelates_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pelates_Check.Size = New System.Drawing.Size(216, 34)
        Me.BTN_Pelates_Check.TabIndex = 4
        Me.BTN_Pelates_Check.Text = "Επιλογή Τιμών Λίστας"
        '
        'SearchControl_Pelates
        '
        Me.SearchControl_Pelates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchControl_Pelates.Client = Me.CHK_LB_Pelates
        Me.SearchControl_Pelates.Location = New System.Drawing.Point(76, 9)
        Me.SearchControl_Pelates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SearchControl_Pelates.MenuManager = Me.RibbonControl1
        Me.SearchControl_Pelates.Name = "SearchControl_Pelates"
        Me.SearchControl_Pelates.Properties.Appearance.BackColor = System.Drawing.Color.FloralWhite
        Me.SearchControl_Pelates.Properties.Appearance.Options.UseBackColor = True
        Me.SearchControl_Pelates.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl_Pelates.Properties.Client = Me.CHK_LB_Pelates
        Me.SearchControl_Pelates.Size = New System.Drawing.Size(382, 26)
        Me.SearchControl_Pelates.TabIndex = 2
        '
        'CHK_LB_Pelates
        '
        Me.CHK_LB_Pelates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_LB_Pelates.CheckOnClick = True
        Me.CHK_LB_Pelates.Location = New System.Drawing.Point(9, 48)
        Me.CHK_LB_Pelates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CHK_LB_Pelates.Name = "CHK_LB_Pelates"
        Me.CHK_LB_Pelates.Size = New System.Drawing.Size(450, 201)
        Me.CHK_LB_Pelates.TabIndex = 0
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
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 96
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<co" &
    "lor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip9
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'Pull_Down_Menu_Filters
        '
        Me.Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Me.Pull_Down_Menu_Filters.Id = 97
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip10
        Me.Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BTN_Save_Filter
        '
        Me.BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        Me.BTN_Save_Filter.Id = 98
        Me.BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Filter.Name = "BTN_Save_Filter"
        '
        'BTN_Delete_Filter
        '
        Me.BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        Me.BTN_Delete_Filter.Id = 99
        Me.BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        '
        'BTN_Update_Filter
        '
        Me.BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        Me.BTN_Update_Filter.Id = 100
        Me.BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Filter.Name = "BTN_Update_Filter"
        '
        'BTN_Rename_Filter
        '
        Me.BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        Me.BTN_Rename_Filter.Id = 101
        Me.BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        '
        'Επιλο
        '
        Me.Επιλο.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup4})
        Me.Επιλο.Name = "Επιλο"
        Me.Επιλο.Text = "Επιλογές"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.AllowTextClipping = False
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Apo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Ews)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CHK_Edit_Omades)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CHK_Edit_Ypoomades)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.Chk_Edit_Lista_Parastatikwn)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.Popup_Pelates)
        Me.RibbonPageGroup2.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.LUE_Row_Filter)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Pull_Down_Menu_Filters)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup13})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Εξαγωγή Αποτελεσμάτων"
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        Me.RibbonPageGroup13.Text = "Εξαγωγή"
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
        'RibbonPage3
        '
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "RibbonPage3"
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PopupContainerControl_Pelates)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(2758, 825)
        Me.SplitContainerControl1.SplitterPosition = 150
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Telos_Etoimothtas
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2758, 1044)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Telos_Etoimothtas.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Telos_Etoimothtas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Αναφορές] Τέλος Ετοιμότητας"
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Chk_Edit_Lista_Parastatikwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_CHK_Edit_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_CHK_Edit_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Pelates.ResumeLayout(False)
        Me.PopupContainerControl_Pelates.PerformLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
