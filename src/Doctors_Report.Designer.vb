Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Partial Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Doctors_Report))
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
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.RDG_Xrewpistwseis = New DevExpress.XtraBars.BarEditItem()
        Me.REP_RDG_Xrewpistwseis = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RDG_Typos = New DevExpress.XtraBars.BarEditItem()
        Me.REP_RDG_Typos = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Combo_Katasthmata = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Katasthmata = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Layout_Restore = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Find_Type = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOC = New DevExpress.XtraBars.BarButtonItem()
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
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonPage_Dedomena = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.REP_Combo_Apothikes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.REP_Combo_Ypoomades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_RDG_Xrewpistwseis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_RDG_Typos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Katasthmata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl_Pelates.SuspendLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Apothikes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.RDG_Xrewpistwseis, Me.RDG_Typos, Me.Combo_Katasthmata, Me.BarStaticItem3, Me.BTN_Layout_Restore, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem9, Me.BTN_Export_XLSX, Me.Chk_Show_Find, Me.Find_Type, Me.Chk_Show_Row_Filters, Me.LUE_Row_Filter, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BTN_Export_PDF, Me.BTN_Export_DOC, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.Popup_Pelates, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem4, Me.DT_Hm_Apo, Me.DT_Hm_Ews, Me.BarStaticItem5, Me.BarStaticItem8})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 55
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage_Dedomena, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Layout_Restore, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOC)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_RDG_Xrewpistwseis, Me.REP_RDG_Typos, Me.REP_Combo_Apothikes, Me.REP_Combo_Katasthmata, Me.REP_Combo_Ypoomades, Me.REP_Find_Type, Me.REP_LUE_Row_Filter, Me.REP_Popup_Pelates, Me.REP_DT_Hm_Apo, Me.REP_DT_Hm_Ews})
        Me.RibbonControl1.Size = New System.Drawing.Size(1425, 150)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 1
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει" &
    " τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλ" &
    "ογές αναζήτησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'RDG_Xrewpistwseis
        '
        Me.RDG_Xrewpistwseis.Edit = Me.REP_RDG_Xrewpistwseis
        Me.RDG_Xrewpistwseis.EditHeight = 70
        Me.RDG_Xrewpistwseis.EditValue = "3"
        Me.RDG_Xrewpistwseis.EditWidth = 80
        Me.RDG_Xrewpistwseis.Id = 2
        Me.RDG_Xrewpistwseis.Name = "RDG_Xrewpistwseis"
        '
        'REP_RDG_Xrewpistwseis
        '
        Me.REP_RDG_Xrewpistwseis.Columns = 1
        Me.REP_RDG_Xrewpistwseis.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Χρέωση"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Πίστωση"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.REP_RDG_Xrewpistwseis.Name = "REP_RDG_Xrewpistwseis"
        '
        'RDG_Typos
        '
        Me.RDG_Typos.Edit = Me.REP_RDG_Typos
        Me.RDG_Typos.EditHeight = 70
        Me.RDG_Typos.EditValue = "3"
        Me.RDG_Typos.EditWidth = 100
        Me.RDG_Typos.Id = 3
        Me.RDG_Typos.Name = "RDG_Typos"
        '
        'REP_RDG_Typos
        '
        Me.REP_RDG_Typos.Columns = 1
        Me.REP_RDG_Typos.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Γνωμάτευση"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ακουστικό"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.REP_RDG_Typos.Name = "REP_RDG_Typos"
        '
        'Combo_Katasthmata
        '
        Me.Combo_Katasthmata.Edit = Me.REP_Combo_Katasthmata
        Me.Combo_Katasthmata.EditValue = ""
        Me.Combo_Katasthmata.EditWidth = 300
        Me.Combo_Katasthmata.Id = 5
        Me.Combo_Katasthmata.Name = "Combo_Katasthmata"
        '
        'REP_Combo_Katasthmata
        '
        Me.REP_Combo_Katasthmata.AutoHeight = False
        Me.REP_Combo_Katasthmata.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Katasthmata.Name = "REP_Combo_Katasthmata"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Επιστήμονες:"
        Me.BarStaticItem3.Id = 10
        Me.BarStaticItem3.ImageOptions.Image = My.Resources.Resources.Doctor_16x16
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Caption = "Επαναφορά Layout"
        Me.BTN_Layout_Restore.Id = 11
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip2
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "    "
        Me.BarStaticItem6.Id = 18
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "    "
        Me.BarStaticItem7.Id = 19
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Caption = "    "
        Me.BarStaticItem9.Id = 23
        Me.BarStaticItem9.Name = "BarStaticItem9"
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή  XLSX"
        Me.BTN_Export_XLSX.Id = 30
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip3
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 31
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip4
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.REP_Find_Type
        Me.Find_Type.EditHeight = 58
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 32
        Me.Find_Type.Name = "Find_Type"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip5
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_Find_Type
        '
        Me.REP_Find_Type.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.REP_Find_Type.Name = "REP_Find_Type"
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 33
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip6
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 39
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<c" &
    "olor>"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip7
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'BTN_Save_Filter
        '
        Me.BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        Me.BTN_Save_Filter.Id = 40
        Me.BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Save_Filter.Name = "BTN_Save_Filter"
        Me.BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Delete_Filter
        '
        Me.BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        Me.BTN_Delete_Filter.Id = 41
        Me.BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        Me.BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 42
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.BTN_Export_PDF.SuperTip = SuperToolTip8
        '
        'BTN_Export_DOC
        '
        Me.BTN_Export_DOC.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOC.Id = 43
        Me.BTN_Export_DOC.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOC.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOC.Name = "BTN_Export_DOC"
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.BTN_Export_DOC.SuperTip = SuperToolTip9
        '
        'Pull_Down_Menu_Filters
        '
        Me.Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Me.Pull_Down_Menu_Filters.Id = 44
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Me.Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip10
        Me.Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BTN_Update_Filter
        '
        Me.BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        Me.BTN_Update_Filter.Id = 45
        Me.BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Update_Filter.Name = "BTN_Update_Filter"
        '
        'BTN_Rename_Filter
        '
        Me.BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        Me.BTN_Rename_Filter.Id = 46
        Me.BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        '
        'Popup_Pelates
        '
        Me.Popup_Pelates.Edit = Me.REP_Popup_Pelates
        Me.Popup_Pelates.EditWidth = 300
        Me.Popup_Pelates.Id = 47
        Me.Popup_Pelates.Name = "Popup_Pelates"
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
        Me.PopupContainerControl_Pelates.Location = New System.Drawing.Point(37, 95)
        Me.PopupContainerControl_Pelates.MinimumSize = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Pelates.Name = "PopupContainerControl_Pelates"
        Me.PopupContainerControl_Pelates.Size = New System.Drawing.Size(312, 190)
        Me.PopupContainerControl_Pelates.TabIndex = 2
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
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Καταστήματα:"
        Me.BarStaticItem1.Id = 48
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem2.Id = 49
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem4.Id = 50
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Edit = Me.REP_DT_Hm_Apo
        Me.DT_Hm_Apo.EditWidth = 100
        Me.DT_Hm_Apo.Id = 51
        Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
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
        Me.DT_Hm_Ews.EditWidth = 100
        Me.DT_Hm_Ews.Id = 52
        Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
        '
        'REP_DT_Hm_Ews
        '
        Me.REP_DT_Hm_Ews.AutoHeight = False
        Me.REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Id = 53
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Id = 54
        Me.BarStaticItem8.Name = "BarStaticItem8"
        '
        'RibbonPage_Dedomena
        '
        Me.RibbonPage_Dedomena.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup7})
        Me.RibbonPage_Dedomena.Name = "RibbonPage_Dedomena"
        Me.RibbonPage_Dedomena.Text = "Αναζήτηση Δεδομένων"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.RDG_Xrewpistwseis)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.RDG_Typos)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DT_Hm_Apo)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DT_Hm_Ews)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Katasthmata)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Popup_Pelates)
        Me.RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Επιλογές Αναζήτησης Δεδομένων"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.LUE_Row_Filter)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Pull_Down_Menu_Filters)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Εξαγωγή Δεδομένων"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_DOC)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'REP_Combo_Apothikes
        '
        Me.REP_Combo_Apothikes.AutoHeight = False
        Me.REP_Combo_Apothikes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Apothikes.Name = "REP_Combo_Apothikes"
        '
        'REP_Combo_Ypoomades
        '
        Me.REP_Combo_Ypoomades.AutoHeight = False
        Me.REP_Combo_Ypoomades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Ypoomades.Name = "REP_Combo_Ypoomades"
        '
        'BarStaticItem10
        '
        Me.BarStaticItem10.Caption = "    2"
        Me.BarStaticItem10.Id = 18
        Me.BarStaticItem10.Name = "BarStaticItem10"
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Caption = "    2"
        Me.BarStaticItem11.Id = 18
        Me.BarStaticItem11.Name = "BarStaticItem11"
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
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1425, 522)
        Me.SplitContainerControl1.TabIndex = 3
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.MenuManager = Me.RibbonControl1
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1425, 522)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.GroupPanelText = "Τραβήξτε εδώ μια στήλη για ομαδοποίηση..."
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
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
        'Doctors_Report
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1425, 672)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = My.Resources.Resources.Doctor_16x16
        Me.Name = "Doctors_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Αναφορά Κινήσεων Επιστημόνων"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_RDG_Xrewpistwseis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_RDG_Typos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Katasthmata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Popup_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl_Pelates.ResumeLayout(False)
        Me.PopupContainerControl_Pelates.PerformLayout()
        CType(Me.SearchControl_Pelates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_LB_Pelates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Apothikes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
