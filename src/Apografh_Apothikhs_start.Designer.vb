Partial Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apografh_Apothikhs_start))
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
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem15 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem16 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem17 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem18 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem19 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem20 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem21 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem22 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem23 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem24 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem25 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem26 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem27 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem28 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem32 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem29 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem30 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem34 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem31 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip35 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem35 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem32 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem35 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip36 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem36 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem33 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem36 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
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
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BTN_Layout_Save = New DevExpress.XtraBars.BarButtonItem()
        Me.CHK_Search_SN = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Search_Code = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Search_Barcode = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Search_ETC = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Search_Mh_Apografomena = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Crop_Remove = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Crop_Add = New DevExpress.XtraBars.BarCheckItem()
        Me.COMBO_Crop_Remove = New DevExpress.XtraBars.BarEditItem()
        Me.REP_COMBO_Crop_Remove = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.COMBO_Crop_Add = New DevExpress.XtraBars.BarEditItem()
        Me.REP_COMBO_Crop_Add = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TXT_Crop_Remove = New DevExpress.XtraBars.BarEditItem()
        Me.REP_TXT_Crop_Remove = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.TXT_Crop_Add = New DevExpress.XtraBars.BarEditItem()
        Me.REP_TXT_Crop_Add = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CHK_Auto_Add_One = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Allow_Decimal = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Allow_Negative = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Apografh_Eidous = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Posothtes_Eidwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Eidh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Allagh_Kostous_Eidwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Katastash_1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katastash_2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katastash_3 = New DevExpress.XtraEditors.TextEdit()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Info_Pos_Fysikh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Info_Pos_Apothikh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Stoixeia_Eidous = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Dedomena_Eisodou = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Eidos_Search = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Input_Crop = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Input = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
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
        CType(Me.REP_COMBO_Crop_Remove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_COMBO_Crop_Add, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_TXT_Crop_Remove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_TXT_Crop_Add, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TXT_Katastash_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TXT_Info_Pos_Fysikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Info_Pos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Stoixeia_Eidous.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Dedomena_Eisodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TXT_Input_Crop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Input.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Grid_List
        '
        Me.Grid_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1359, 436)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BarStaticItem1, Me.BarStaticItem2, Me.DT_Hm_Apo, Me.DT_Hm_Ews, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Mail_PDF, Me.BTN_Mail_XLS, Me.Find_Type, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BarButtonItem5, Me.LUE_Row_Filter, Me.BarStaticItem6, Me.BarStaticItem9, Me.BarStaticItem10, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BarEditItem2, Me.BTN_Layout_Save, Me.CHK_Search_SN, Me.CHK_Search_Code, Me.CHK_Search_Barcode, Me.CHK_Search_ETC, Me.CHK_Search_Mh_Apografomena, Me.CHK_Crop_Remove, Me.CHK_Crop_Add, Me.COMBO_Crop_Remove, Me.COMBO_Crop_Add, Me.TXT_Crop_Remove, Me.TXT_Crop_Add, Me.CHK_Auto_Add_One, Me.Chk_Allow_Decimal, Me.Chk_Allow_Negative, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BTN_Apografh_Eidous, Me.BTN_Delete_Posothtes_Eidwn, Me.BTN_Delete_Eidh, Me.BTN_Allagh_Kostous_Eidwn, Me.BarStaticItem3, Me.BarStaticItem4, Me.BarStaticItem5, Me.BarStaticItem7})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 246
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage3, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_DT_Hm_Apo, Me.REP_DT_Hm_Ews, Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.RepositoryItemSpinEdit1, Me.REP_COMBO_Crop_Remove, Me.REP_COMBO_Crop_Add, Me.REP_TXT_Crop_Remove, Me.REP_TXT_Crop_Add})
        Me.RibbonControl1.Size = New System.Drawing.Size(1359, 150)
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
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτελέσματα της λίστας, με" &
    " δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης που έχετε ορίσει." &
    "<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 700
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
        ToolTipTitleItem2.Text = "Εξαγωγή εγγραφών λίστας"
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
        SuperToolTip3.MaxWidth = 700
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
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Edit = Me.REP_DT_Hm_Apo
        Me.DT_Hm_Apo.EditWidth = 80
        Me.DT_Hm_Apo.Id = 19
        Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Εύρος ημερομηνιών (Από)"
        ToolTipItem4.Text = "Επιλογή παλαιότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.DT_Hm_Apo.SuperTip = SuperToolTip4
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
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Εύρος ημερομηνιών (Έως)"
        ToolTipItem5.Text = "Επιλογή νεότερης ημερομηνίας εγγραφών για αναζήτηση και προβολή στην λίστα."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.DT_Hm_Ews.SuperTip = SuperToolTip5
        '
        'REP_DT_Hm_Ews
        '
        Me.REP_DT_Hm_Ews.AutoHeight = False
        Me.REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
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
        SuperToolTip7.MaxWidth = 700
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
        SuperToolTip8.MaxWidth = 700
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
        SuperToolTip9.MaxWidth = 700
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
        ToolTipItem11.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.</co" &
    "lor>"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 700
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
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 700
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip12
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
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Αποθήκευση Layout"
        ToolTipItem13.Text = "Αποθηκεύει τις ρυθμίσεις προβολής του χρήστη."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.BTN_Layout_Save.SuperTip = SuperToolTip13
        '
        'CHK_Search_SN
        '
        Me.CHK_Search_SN.BindableChecked = True
        Me.CHK_Search_SN.Caption = "1. Αναζήτηση σε Serial Number"
        Me.CHK_Search_SN.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Search_SN.Checked = True
        Me.CHK_Search_SN.Id = 219
        Me.CHK_Search_SN.Name = "CHK_Search_SN"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem14.Text = resources.GetString("ToolTipItem14.Text")
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 700
        Me.CHK_Search_SN.SuperTip = SuperToolTip14
        '
        'CHK_Search_Code
        '
        Me.CHK_Search_Code.BindableChecked = True
        Me.CHK_Search_Code.Caption = "3. Αναζήτηση σε Κωδικό Είδους"
        Me.CHK_Search_Code.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Search_Code.Checked = True
        Me.CHK_Search_Code.Id = 220
        Me.CHK_Search_Code.Name = "CHK_Search_Code"
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem15.Text = resources.GetString("ToolTipItem15.Text")
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 700
        Me.CHK_Search_Code.SuperTip = SuperToolTip15
        '
        'CHK_Search_Barcode
        '
        Me.CHK_Search_Barcode.BindableChecked = True
        Me.CHK_Search_Barcode.Caption = "2. Αναζήτηση σε Barcode Είδους"
        Me.CHK_Search_Barcode.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Search_Barcode.Checked = True
        Me.CHK_Search_Barcode.Id = 221
        Me.CHK_Search_Barcode.Name = "CHK_Search_Barcode"
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Info"
        ToolTipItem16.Text = resources.GetString("ToolTipItem16.Text")
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.MaxWidth = 700
        Me.CHK_Search_Barcode.SuperTip = SuperToolTip16
        '
        'CHK_Search_ETC
        '
        Me.CHK_Search_ETC.BindableChecked = True
        Me.CHK_Search_ETC.Caption = "4. Αναζήτηση σε όλα τα Λοιπά Πεδία Είδους"
        Me.CHK_Search_ETC.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Search_ETC.Checked = True
        Me.CHK_Search_ETC.Id = 222
        Me.CHK_Search_ETC.Name = "CHK_Search_ETC"
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem17.Text = resources.GetString("ToolTipItem17.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 700
        Me.CHK_Search_ETC.SuperTip = SuperToolTip17
        '
        'CHK_Search_Mh_Apografomena
        '
        Me.CHK_Search_Mh_Apografomena.BindableChecked = True
        Me.CHK_Search_Mh_Apografomena.Caption = "Αναζήτηση σε είδη που δεν συμμετέχουν στην απογραφή"
        Me.CHK_Search_Mh_Apografomena.Checked = True
        Me.CHK_Search_Mh_Apografomena.Id = 223
        Me.CHK_Search_Mh_Apografomena.ImageOptions.Image = CType(resources.GetObject("CHK_Search_Mh_Apografomena.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Search_Mh_Apografomena.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Search_Mh_Apografomena.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Search_Mh_Apografomena.Name = "CHK_Search_Mh_Apografomena"
        ToolTipTitleItem18.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ToolTipTitleItem18.Text = "Info"
        ToolTipItem18.Text = resources.GetString("ToolTipItem18.Text")
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipSeparatorItem15)
        SuperToolTip18.Items.Add(ToolTipItem18)
        SuperToolTip18.MaxWidth = 500
        Me.CHK_Search_Mh_Apografomena.SuperTip = SuperToolTip18
        '
        'CHK_Crop_Remove
        '
        Me.CHK_Crop_Remove.Caption = "Αυτόματη Αφαίρεση Λεκτικού"
        Me.CHK_Crop_Remove.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Crop_Remove.Id = 224
        Me.CHK_Crop_Remove.Name = "CHK_Crop_Remove"
        ToolTipTitleItem19.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Info"
        ToolTipItem19.Text = resources.GetString("ToolTipItem19.Text")
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipSeparatorItem16)
        SuperToolTip19.Items.Add(ToolTipItem19)
        SuperToolTip19.MaxWidth = 700
        Me.CHK_Crop_Remove.SuperTip = SuperToolTip19
        '
        'CHK_Crop_Add
        '
        Me.CHK_Crop_Add.Caption = "Αυτόματη Προσθήκη Λεκτικού"
        Me.CHK_Crop_Add.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Crop_Add.Id = 225
        Me.CHK_Crop_Add.Name = "CHK_Crop_Add"
        ToolTipTitleItem20.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ToolTipTitleItem20.Text = "Info"
        ToolTipItem20.Text = resources.GetString("ToolTipItem20.Text")
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipSeparatorItem17)
        SuperToolTip20.Items.Add(ToolTipItem20)
        SuperToolTip20.MaxWidth = 700
        Me.CHK_Crop_Add.SuperTip = SuperToolTip20
        '
        'COMBO_Crop_Remove
        '
        Me.COMBO_Crop_Remove.Edit = Me.REP_COMBO_Crop_Remove
        Me.COMBO_Crop_Remove.EditValue = "Πρόθεμα"
        Me.COMBO_Crop_Remove.EditWidth = 80
        Me.COMBO_Crop_Remove.Enabled = False
        Me.COMBO_Crop_Remove.Id = 228
        Me.COMBO_Crop_Remove.Name = "COMBO_Crop_Remove"
        '
        'REP_COMBO_Crop_Remove
        '
        Me.REP_COMBO_Crop_Remove.AutoHeight = False
        Me.REP_COMBO_Crop_Remove.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_COMBO_Crop_Remove.Items.AddRange(New Object() {"Πρόθεμα", "Επίθεμα"})
        Me.REP_COMBO_Crop_Remove.Name = "REP_COMBO_Crop_Remove"
        Me.REP_COMBO_Crop_Remove.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'COMBO_Crop_Add
        '
        Me.COMBO_Crop_Add.Edit = Me.REP_COMBO_Crop_Add
        Me.COMBO_Crop_Add.EditValue = "Πρόθεμα"
        Me.COMBO_Crop_Add.EditWidth = 80
        Me.COMBO_Crop_Add.Enabled = False
        Me.COMBO_Crop_Add.Id = 229
        Me.COMBO_Crop_Add.Name = "COMBO_Crop_Add"
        '
        'REP_COMBO_Crop_Add
        '
        Me.REP_COMBO_Crop_Add.AutoHeight = False
        Me.REP_COMBO_Crop_Add.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_COMBO_Crop_Add.Items.AddRange(New Object() {"Πρόθεμα", "Επίθεμα"})
        Me.REP_COMBO_Crop_Add.Name = "REP_COMBO_Crop_Add"
        Me.REP_COMBO_Crop_Add.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'TXT_Crop_Remove
        '
        Me.TXT_Crop_Remove.Edit = Me.REP_TXT_Crop_Remove
        Me.TXT_Crop_Remove.EditValue = ""
        Me.TXT_Crop_Remove.Enabled = False
        Me.TXT_Crop_Remove.Id = 230
        Me.TXT_Crop_Remove.Name = "TXT_Crop_Remove"
        '
        'REP_TXT_Crop_Remove
        '
        Me.REP_TXT_Crop_Remove.AutoHeight = False
        Me.REP_TXT_Crop_Remove.Name = "REP_TXT_Crop_Remove"
        '
        'TXT_Crop_Add
        '
        Me.TXT_Crop_Add.Edit = Me.REP_TXT_Crop_Add
        Me.TXT_Crop_Add.Enabled = False
        Me.TXT_Crop_Add.Id = 231
        Me.TXT_Crop_Add.Name = "TXT_Crop_Add"
        '
        'REP_TXT_Crop_Add
        '
        Me.REP_TXT_Crop_Add.AutoHeight = False
        Me.REP_TXT_Crop_Add.Name = "REP_TXT_Crop_Add"
        '
        'CHK_Auto_Add_One
        '
        Me.CHK_Auto_Add_One.BindableChecked = True
        Me.CHK_Auto_Add_One.Caption = "Αυτόματη Καταχώρηση Ποσότητας (1)"
        Me.CHK_Auto_Add_One.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Auto_Add_One.Checked = True
        Me.CHK_Auto_Add_One.Id = 232
        Me.CHK_Auto_Add_One.Name = "CHK_Auto_Add_One"
        ToolTipTitleItem21.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ToolTipTitleItem21.Text = "Info"
        ToolTipItem21.Text = resources.GetString("ToolTipItem21.Text")
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipSeparatorItem18)
        SuperToolTip21.Items.Add(ToolTipItem21)
        SuperToolTip21.MaxWidth = 700
        Me.CHK_Auto_Add_One.SuperTip = SuperToolTip21
        '
        'Chk_Allow_Decimal
        '
        Me.Chk_Allow_Decimal.Caption = "Επιτρέπονται Δεκαδικές Ποσότητες"
        Me.Chk_Allow_Decimal.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.Chk_Allow_Decimal.Enabled = False
        Me.Chk_Allow_Decimal.Id = 233
        Me.Chk_Allow_Decimal.Name = "Chk_Allow_Decimal"
        ToolTipTitleItem22.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        ToolTipTitleItem22.Text = "Info"
        ToolTipItem22.Text = resources.GetString("ToolTipItem22.Text")
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipSeparatorItem19)
        SuperToolTip22.Items.Add(ToolTipItem22)
        SuperToolTip22.MaxWidth = 700
        Me.Chk_Allow_Decimal.SuperTip = SuperToolTip22
        '
        'Chk_Allow_Negative
        '
        Me.Chk_Allow_Negative.Caption = "Επιτρέπονται Αρνητικές Ποσότητες"
        Me.Chk_Allow_Negative.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.Chk_Allow_Negative.Enabled = False
        Me.Chk_Allow_Negative.Id = 234
        Me.Chk_Allow_Negative.Name = "Chk_Allow_Negative"
        ToolTipTitleItem23.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ToolTipTitleItem23.Text = "Info"
        ToolTipItem23.Text = resources.GetString("ToolTipItem23.Text")
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipSeparatorItem20)
        SuperToolTip23.Items.Add(ToolTipItem23)
        SuperToolTip23.MaxWidth = 700
        Me.Chk_Allow_Negative.SuperTip = SuperToolTip23
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 235
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 236
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 237
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BTN_Apografh_Eidous
        '
        Me.BTN_Apografh_Eidous.Caption = "Απογραφή Είδους"
        Me.BTN_Apografh_Eidous.Id = 238
        Me.BTN_Apografh_Eidous.ImageOptions.Image = CType(resources.GetObject("BTN_Apografh_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Apografh_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Apografh_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Apografh_Eidous.Name = "BTN_Apografh_Eidous"
        Me.BTN_Apografh_Eidous.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem24.ImageOptions.Image = CType(resources.GetObject("resource.Image23"), System.Drawing.Image)
        ToolTipTitleItem24.Text = "Info"
        ToolTipItem24.Text = resources.GetString("ToolTipItem24.Text")
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipSeparatorItem21)
        SuperToolTip24.Items.Add(ToolTipItem24)
        SuperToolTip24.MaxWidth = 700
        Me.BTN_Apografh_Eidous.SuperTip = SuperToolTip24
        '
        'BTN_Delete_Posothtes_Eidwn
        '
        Me.BTN_Delete_Posothtes_Eidwn.Caption = "Μηδενισμός Ποσότητας (MultiSelect)"
        Me.BTN_Delete_Posothtes_Eidwn.Id = 239
        Me.BTN_Delete_Posothtes_Eidwn.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Posothtes_Eidwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Posothtes_Eidwn.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Posothtes_Eidwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Posothtes_Eidwn.Name = "BTN_Delete_Posothtes_Eidwn"
        Me.BTN_Delete_Posothtes_Eidwn.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem25.ImageOptions.Image = CType(resources.GetObject("resource.Image24"), System.Drawing.Image)
        ToolTipTitleItem25.Text = "Info"
        ToolTipItem25.Text = "<color=Red>Μηδενισμός Ποσοτήτων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>- Μηδενίζει την ποσότητα απογραφής είδους." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Λειτουργεί και για επιλ" &
    "ογή πολλαπλών ειδών (MultiSelect Use).</color>"
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipSeparatorItem22)
        SuperToolTip25.Items.Add(ToolTipItem25)
        SuperToolTip25.MaxWidth = 700
        Me.BTN_Delete_Posothtes_Eidwn.SuperTip = SuperToolTip25
        '
        'BTN_Delete_Eidh
        '
        Me.BTN_Delete_Eidh.Caption = "Διαγραφή Είδους (MultiSelect)"
        Me.BTN_Delete_Eidh.Id = 240
        Me.BTN_Delete_Eidh.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Eidh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Eidh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Eidh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Eidh.Name = "BTN_Delete_Eidh"
        Me.BTN_Delete_Eidh.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem26.ImageOptions.Image = CType(resources.GetObject("resource.Image25"), System.Drawing.Image)
        ToolTipTitleItem26.Text = "Info"
        ToolTipItem26.Text = resources.GetString("ToolTipItem26.Text")
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipSeparatorItem23)
        SuperToolTip26.Items.Add(ToolTipItem26)
        SuperToolTip26.MaxWidth = 700
        Me.BTN_Delete_Eidh.SuperTip = SuperToolTip26
        '
        'BTN_Allagh_Kostous_Eidwn
        '
        Me.BTN_Allagh_Kostous_Eidwn.Caption = "Αλλαγή Κόστους Είδους"
        Me.BTN_Allagh_Kostous_Eidwn.Id = 241
        Me.BTN_Allagh_Kostous_Eidwn.ImageOptions.Image = CType(resources.GetObject("BTN_Allagh_Kostous_Eidwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Allagh_Kostous_Eidwn.Name = "BTN_Allagh_Kostous_Eidwn"
        ToolTipTitleItem27.ImageOptions.Image = CType(resources.GetObject("resource.Image26"), System.Drawing.Image)
        ToolTipTitleItem27.Text = "Info"
        ToolTipItem27.Text = resources.GetString("ToolTipItem27.Text")
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipSeparatorItem24)
        SuperToolTip27.Items.Add(ToolTipItem27)
        SuperToolTip27.MaxWidth = 700
        Me.BTN_Allagh_Kostous_Eidwn.SuperTip = SuperToolTip27
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "     "
        Me.BarStaticItem3.Id = 242
        Me.BarStaticItem3.Name = "BarStaticItem3"
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "     "
        Me.BarStaticItem4.Id = 243
        Me.BarStaticItem4.Name = "BarStaticItem4"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "     "
        Me.BarStaticItem5.Id = 244
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "     "
        Me.BarStaticItem7.Id = 245
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup4, Me.RibbonPageGroup1, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Αναζήτηση"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Apografh_Eidous)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Allagh_Kostous_Eidwn)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Delete_Posothtes_Eidwn)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Delete_Eidh)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Επιλογές Απογραφής"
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
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup6, Me.RibbonPageGroup7})
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Ρυθμίσεις"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Search_SN)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Search_Barcode)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Search_Code)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Search_ETC)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.CHK_Search_Mh_Apografomena)
        Me.RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Ρυθμίσεις Αναζήτησης"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.CHK_Crop_Remove)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.CHK_Crop_Add)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.COMBO_Crop_Remove)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.COMBO_Crop_Add)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.TXT_Crop_Remove)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.TXT_Crop_Add)
        Me.RibbonPageGroup6.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "Ρυθμίσεις Λεκτικού Αναζήτησης"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Auto_Add_One)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Allow_Decimal)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Allow_Negative)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Ρυθμίσεις Ποσοτήτων"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1359, 564)
        Me.SplitContainerControl1.SplitterPosition = 415
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.GroupControl4)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl1.Location = New System.Drawing.Point(0, 435)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1359, 129)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "   Αναζήτηση Ειδών / Καταχώρηση Ποσοτήτων"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl10
        '
        Me.LabelControl10.ImageOptions.Image = CType(resources.GetObject("LabelControl10.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl10.Location = New System.Drawing.Point(1002, 59)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl10.TabIndex = 4
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TXT_Katastash_1)
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.GroupControl4.Controls.Add(Me.TXT_Katastash_2)
        Me.GroupControl4.Controls.Add(Me.LabelControl18)
        Me.GroupControl4.Controls.Add(Me.LabelControl17)
        Me.GroupControl4.Controls.Add(Me.LabelControl16)
        Me.GroupControl4.Controls.Add(Me.TXT_Katastash_3)
        Me.GroupControl4.Location = New System.Drawing.Point(1024, 26)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.ShowCaption = False
        Me.GroupControl4.Size = New System.Drawing.Size(261, 82)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "GroupControl4"
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'TXT_Katastash_1
        '
        Me.TXT_Katastash_1.Location = New System.Drawing.Point(5, 5)
        Me.TXT_Katastash_1.Name = "TXT_Katastash_1"
        Me.TXT_Katastash_1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TXT_Katastash_1.Properties.Appearance.Options.UseFont = True
        Me.TXT_Katastash_1.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_1.Properties.ReadOnly = True
        Me.TXT_Katastash_1.Size = New System.Drawing.Size(229, 20)
        Me.TXT_Katastash_1.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject("LabelControl6.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl6.Location = New System.Drawing.Point(5, 59)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.ToolTip = "Νέα Ποσότητα Φυσικής Απογραφής"
        '
        'TXT_Katastash_2
        '
        Me.TXT_Katastash_2.Location = New System.Drawing.Point(5, 31)
        Me.TXT_Katastash_2.Name = "TXT_Katastash_2"
        Me.TXT_Katastash_2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TXT_Katastash_2.Properties.Appearance.Options.UseFont = True
        Me.TXT_Katastash_2.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_2.Properties.ReadOnly = True
        Me.TXT_Katastash_2.Size = New System.Drawing.Size(229, 20)
        Me.TXT_Katastash_2.TabIndex = 1
        '
        'LabelControl18
        '
        Me.LabelControl18.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl18.Location = New System.Drawing.Point(239, 59)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem28.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem28.Text = "Info"
        ToolTipItem28.Text = resources.GetString("ToolTipItem28.Text")
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipSeparatorItem25)
        SuperToolTip28.Items.Add(ToolTipItem28)
        SuperToolTip28.MaxWidth = 700
        Me.LabelControl18.SuperTip = SuperToolTip28
        Me.LabelControl18.TabIndex = 2
        '
        'LabelControl17
        '
        Me.LabelControl17.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl17.Location = New System.Drawing.Point(239, 33)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem29.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem29.Text = "Info"
        ToolTipItem29.Text = resources.GetString("ToolTipItem29.Text")
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipSeparatorItem26)
        SuperToolTip29.Items.Add(ToolTipItem29)
        SuperToolTip29.MaxWidth = 700
        Me.LabelControl17.SuperTip = SuperToolTip29
        Me.LabelControl17.TabIndex = 2
        '
        'LabelControl16
        '
        Me.LabelControl16.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl16.Location = New System.Drawing.Point(239, 7)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem30.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem30.Text = "Info"
        ToolTipItem30.Text = resources.GetString("ToolTipItem30.Text")
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipSeparatorItem27)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.MaxWidth = 700
        Me.LabelControl16.SuperTip = SuperToolTip30
        Me.LabelControl16.TabIndex = 2
        '
        'TXT_Katastash_3
        '
        Me.TXT_Katastash_3.Location = New System.Drawing.Point(27, 57)
        Me.TXT_Katastash_3.Name = "TXT_Katastash_3"
        Me.TXT_Katastash_3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TXT_Katastash_3.Properties.Appearance.Options.UseFont = True
        Me.TXT_Katastash_3.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_3.Properties.ReadOnly = True
        Me.TXT_Katastash_3.Size = New System.Drawing.Size(207, 20)
        Me.TXT_Katastash_3.TabIndex = 1
        Me.TXT_Katastash_3.ToolTip = "Νέα Ποσότητα Φυσικής Απογραφής"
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
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.LabelControl15)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.TXT_Info_Pos_Fysikh)
        Me.GroupControl3.Controls.Add(Me.TXT_Info_Pos_Apothikh)
        Me.GroupControl3.Controls.Add(Me.TXT_Stoixeia_Eidous)
        Me.GroupControl3.Controls.Add(Me.TXT_Dedomena_Eisodou)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Location = New System.Drawing.Point(400, 26)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(596, 82)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "GroupControl3"
        Me.GroupControl3.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl9
        '
        Me.LabelControl9.ImageOptions.Image = CType(resources.GetObject("LabelControl9.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl9.Location = New System.Drawing.Point(339, 59)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.ToolTip = "Ποσότητα Φυσικής Απογραφής"
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl15.Location = New System.Drawing.Point(574, 59)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem31.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem31.Text = "Info"
        ToolTipItem31.Text = resources.GetString("ToolTipItem31.Text")
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipSeparatorItem28)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.MaxWidth = 700
        Me.LabelControl15.SuperTip = SuperToolTip31
        Me.LabelControl15.TabIndex = 2
        '
        'LabelControl14
        '
        Me.LabelControl14.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl14.Location = New System.Drawing.Point(574, 33)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem32.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem32.Text = "Info"
        ToolTipItem32.Text = resources.GetString("ToolTipItem32.Text")
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipSeparatorItem29)
        SuperToolTip32.Items.Add(ToolTipItem32)
        SuperToolTip32.MaxWidth = 700
        Me.LabelControl14.SuperTip = SuperToolTip32
        Me.LabelControl14.TabIndex = 2
        '
        'LabelControl13
        '
        Me.LabelControl13.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl13.Location = New System.Drawing.Point(574, 7)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem33.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem33.Text = "Info"
        ToolTipItem33.Text = resources.GetString("ToolTipItem33.Text")
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipSeparatorItem30)
        SuperToolTip33.Items.Add(ToolTipItem33)
        SuperToolTip33.MaxWidth = 700
        Me.LabelControl13.SuperTip = SuperToolTip33
        Me.LabelControl13.TabIndex = 2
        '
        'LabelControl8
        '
        Me.LabelControl8.ImageOptions.Image = CType(resources.GetObject("LabelControl8.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl8.Location = New System.Drawing.Point(103, 59)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.ToolTip = "Ποσότητα Αποθήκης"
        '
        'TXT_Info_Pos_Fysikh
        '
        Me.TXT_Info_Pos_Fysikh.Location = New System.Drawing.Point(363, 57)
        Me.TXT_Info_Pos_Fysikh.Name = "TXT_Info_Pos_Fysikh"
        Me.TXT_Info_Pos_Fysikh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TXT_Info_Pos_Fysikh.Properties.Appearance.Options.UseFont = True
        Me.TXT_Info_Pos_Fysikh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Info_Pos_Fysikh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Info_Pos_Fysikh.Properties.ReadOnly = True
        Me.TXT_Info_Pos_Fysikh.Size = New System.Drawing.Size(206, 20)
        Me.TXT_Info_Pos_Fysikh.TabIndex = 1
        Me.TXT_Info_Pos_Fysikh.ToolTip = "Ποσότητα Φυσικής Απογραφής" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TXT_Info_Pos_Apothikh
        '
        Me.TXT_Info_Pos_Apothikh.Location = New System.Drawing.Point(125, 57)
        Me.TXT_Info_Pos_Apothikh.Name = "TXT_Info_Pos_Apothikh"
        Me.TXT_Info_Pos_Apothikh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TXT_Info_Pos_Apothikh.Properties.Appearance.Options.UseFont = True
        Me.TXT_Info_Pos_Apothikh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Info_Pos_Apothikh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Info_Pos_Apothikh.Properties.ReadOnly = True
        Me.TXT_Info_Pos_Apothikh.Size = New System.Drawing.Size(206, 20)
        Me.TXT_Info_Pos_Apothikh.TabIndex = 1
        Me.TXT_Info_Pos_Apothikh.ToolTip = "Ποσότητα Αποθήκης"
        '
        'TXT_Stoixeia_Eidous
        '
        Me.TXT_Stoixeia_Eidous.Location = New System.Drawing.Point(103, 31)
        Me.TXT_Stoixeia_Eidous.Name = "TXT_Stoixeia_Eidous"
        Me.TXT_Stoixeia_Eidous.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TXT_Stoixeia_Eidous.Properties.Appearance.Options.UseFont = True
        Me.TXT_Stoixeia_Eidous.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Stoixeia_Eidous.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Stoixeia_Eidous.Properties.ReadOnly = True
        Me.TXT_Stoixeia_Eidous.Size = New System.Drawing.Size(466, 20)
        Me.TXT_Stoixeia_Eidous.TabIndex = 1
        '
        'TXT_Dedomena_Eisodou
        '
        Me.TXT_Dedomena_Eisodou.Location = New System.Drawing.Point(103, 5)
        Me.TXT_Dedomena_Eisodou.Name = "TXT_Dedomena_Eisodou"
        Me.TXT_Dedomena_Eisodou.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TXT_Dedomena_Eisodou.Properties.Appearance.Options.UseFont = True
        Me.TXT_Dedomena_Eisodou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Dedomena_Eisodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Dedomena_Eisodou.Properties.ReadOnly = True
        Me.TXT_Dedomena_Eisodou.Size = New System.Drawing.Size(466, 20)
        Me.TXT_Dedomena_Eisodou.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 60)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Ποσότητες:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 34)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Στοιχεία Είδους:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Δεδομένα Εισόδου:"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BTN_Eidos_Search)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TXT_Input_Crop)
        Me.GroupControl2.Controls.Add(Me.TXT_Input)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 26)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(389, 82)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "GroupControl2"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Eidos_Search
        '
        Me.BTN_Eidos_Search.ImageOptions.Image = CType(resources.GetObject("BTN_Eidos_Search.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Eidos_Search.Location = New System.Drawing.Point(5, 57)
        Me.BTN_Eidos_Search.Name = "BTN_Eidos_Search"
        Me.BTN_Eidos_Search.Size = New System.Drawing.Size(357, 20)
        Me.BTN_Eidos_Search.TabIndex = 2
        Me.BTN_Eidos_Search.Text = "Αναζήτηση / Καταχώρηση"
        '
        'LabelControl12
        '
        Me.LabelControl12.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl12.Location = New System.Drawing.Point(367, 59)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem34.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem34.Text = "Info"
        ToolTipItem34.Text = resources.GetString("ToolTipItem34.Text")
        SuperToolTip34.Items.Add(ToolTipTitleItem34)
        SuperToolTip34.Items.Add(ToolTipSeparatorItem31)
        SuperToolTip34.Items.Add(ToolTipItem34)
        SuperToolTip34.MaxWidth = 700
        Me.LabelControl12.SuperTip = SuperToolTip34
        Me.LabelControl12.TabIndex = 2
        Me.LabelControl12.ToolTip = "Ποσότητα Αποθήκης"
        '
        'LabelControl11
        '
        Me.LabelControl11.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl11.Location = New System.Drawing.Point(367, 33)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem35.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem35.Text = "Info"
        ToolTipItem35.Text = resources.GetString("ToolTipItem35.Text")
        SuperToolTip35.Items.Add(ToolTipTitleItem35)
        SuperToolTip35.Items.Add(ToolTipSeparatorItem32)
        SuperToolTip35.Items.Add(ToolTipItem35)
        SuperToolTip35.MaxWidth = 700
        Me.LabelControl11.SuperTip = SuperToolTip35
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.ToolTip = "Ποσότητα Αποθήκης"
        '
        'LabelControl7
        '
        Me.LabelControl7.ImageOptions.Image = My.Resources.Resources.info_16x16
        Me.LabelControl7.Location = New System.Drawing.Point(367, 7)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem36.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem36.Text = "Info"
        ToolTipItem36.Text = resources.GetString("ToolTipItem36.Text")
        SuperToolTip36.Items.Add(ToolTipTitleItem36)
        SuperToolTip36.Items.Add(ToolTipSeparatorItem33)
        SuperToolTip36.Items.Add(ToolTipItem36)
        SuperToolTip36.MaxWidth = 700
        Me.LabelControl7.SuperTip = SuperToolTip36
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.ToolTip = "Ποσότητα Αποθήκης"
        '
        'TXT_Input_Crop
        '
        Me.TXT_Input_Crop.Enabled = False
        Me.TXT_Input_Crop.Location = New System.Drawing.Point(133, 31)
        Me.TXT_Input_Crop.Name = "TXT_Input_Crop"
        Me.TXT_Input_Crop.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TXT_Input_Crop.Properties.Appearance.Options.UseFont = True
        Me.TXT_Input_Crop.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Input_Crop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Input_Crop.Properties.ReadOnly = True
        Me.TXT_Input_Crop.Size = New System.Drawing.Size(229, 20)
        Me.TXT_Input_Crop.TabIndex = 1
        '
        'TXT_Input
        '
        Me.TXT_Input.Location = New System.Drawing.Point(133, 5)
        Me.TXT_Input.MenuManager = Me.RibbonControl1
        Me.TXT_Input.Name = "TXT_Input"
        Me.TXT_Input.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TXT_Input.Properties.Appearance.Options.UseFont = True
        Me.TXT_Input.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Input.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Input.Size = New System.Drawing.Size(229, 20)
        Me.TXT_Input.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 34)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Προσαρμοσμένο Λεκτικό:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Λεκτικό Αναζήτησης:"
        '
        'Apografh_Apothikhs_start
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1359, 714)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.PopupControlContainer1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.MinimumSize = New System.Drawing.Size(1324, 400)
        Me.Name = "Apografh_Apothikhs_start"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Εκτέλεση Απογραφής"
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
        CType(Me.REP_COMBO_Crop_Remove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_COMBO_Crop_Add, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_TXT_Crop_Remove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_TXT_Crop_Add, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.TXT_Katastash_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katastash_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katastash_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TXT_Info_Pos_Fysikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Info_Pos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Stoixeia_Eidous.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Dedomena_Eisodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TXT_Input_Crop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Input.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
