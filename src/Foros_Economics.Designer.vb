Partial Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Foros_Economics))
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
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GV_Kartela_Synoptikh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Print = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Date_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Date_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Date_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Date_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BTN_Preview = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Find_Type = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TLS_Item_Ypoloipo_Apo_Metafora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TLS_Item_Ypoloipo_Periodou = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TLS_Item_Ypoloipo_Synoliko = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_Kartela_Synoptikh
        '
        Me.GV_Kartela_Synoptikh.DetailHeight = 359
        Me.GV_Kartela_Synoptikh.GridControl = Me.Grid_List
        Me.GV_Kartela_Synoptikh.Name = "GV_Kartela_Synoptikh"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1508, 535)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Kartela_Synoptikh})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(45)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Print, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BarStaticItem1, Me.BarStaticItem2, Me.DT_Date_Apo, Me.DT_Date_Ews, Me.BTN_Preview, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Mail_PDF, Me.BTN_Mail_XLS, Me.Find_Type, Me.BTN_Restore_Layout, Me.BTN_Add_Record, Me.BTN_Edit_Record, Me.BTN_Remove_Record, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BarButtonItem5, Me.LUE_Row_Filter, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.RibbonControl1.MaxItemId = 113
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 495
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_DT_Date_Apo, Me.REP_DT_Date_Ews, Me.REP_Find_Type, Me.REP_LUE_Row_Filter})
        Me.RibbonControl1.Size = New System.Drawing.Size(1508, 150)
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
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτελέσματα της λ" &
    "ίστας, με δεδομέ" &
    "να από την DataBase, ανάλογα με τις επιλογές αναζήτησης που έχετε ορίσει.<color" &
    ">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'BTN_Print
        '
        Me.BTN_Print.Caption = "Εκτύπωση"
        Me.BTN_Print.DropDownEnabled = False
        Me.BTN_Print.Enabled = False
        Me.BTN_Print.Id = 4
        Me.BTN_Print.ImageOptions.Image = CType(resources.GetObject("BTN_Print.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Print.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Print.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Print.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P))
        Me.BTN_Print.LargeWidth = 60
        Me.BTN_Print.Name = "BTN_Print"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Εκτύπωση των αποτελεσμάτων μέσω της προεπιλεγμένης μακέτας (Ctrl+P)"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        Me.BTN_Print.SuperTip = SuperToolTip2
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 5
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε α" &
    "ρχείο PDF.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip3.Items.Add(ToolTipItem2)
        SuperToolTip3.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip3
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 6
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε " &
    "αρχείο Excel.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip4.Items.Add(ToolTipItem3)
        SuperToolTip4.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip4
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Ημερομηνία Κίνησης (Από):"
        Me.BarStaticItem1.Id = 16
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Κίνησης (Έως):"
        Me.BarStaticItem2.Id = 17
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DT_Date_Apo
        '
        Me.DT_Date_Apo.Edit = Me.REP_DT_Date_Apo
        Me.DT_Date_Apo.EditWidth = 100
        Me.DT_Date_Apo.Id = 19
        Me.DT_Date_Apo.Name = "DT_Date_Apo"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Ορισμός αρχικής ημερομηνίας εύρεσης οικονομικών κιν" &
    "ήσεων"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        Me.DT_Date_Apo.SuperTip = SuperToolTip5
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
        Me.DT_Date_Ews.EditWidth = 100
        Me.DT_Date_Ews.Id = 20
        Me.DT_Date_Ews.Name = "DT_Date_Ews"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Ορισμός τελικής ημερομηνίας εύρεσης οικονομικών κιν" &
    "ήσεων"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        Me.DT_Date_Ews.SuperTip = SuperToolTip6
        '
        'REP_DT_Date_Ews
        '
        Me.REP_DT_Date_Ews.AutoHeight = False
        Me.REP_DT_Date_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Date_Ews.Name = "REP_DT_Date_Ews"
        '
        'BTN_Preview
        '
        Me.BTN_Preview.Caption = "Επισκόπηση"
        Me.BTN_Preview.Enabled = False
        Me.BTN_Preview.Id = 34
        Me.BTN_Preview.ImageOptions.Image = CType(resources.GetObject("BTN_Preview.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Preview.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Preview.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Preview.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O))
        Me.BTN_Preview.LargeWidth = 63
        Me.BTN_Preview.Name = "BTN_Preview"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Επισκόπηση των αποτελεσμάτων σύμφωνα με την μακέτα " &
    "που έχετε ορίσει (Ctrl+O)"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        Me.BTN_Preview.SuperTip = SuperToolTip7
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 35
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε " &
    "αρχείο Word.</color>"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip8.Items.Add(ToolTipItem4)
        SuperToolTip8.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip8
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
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip9.Items.Add(ToolTipItem5)
        SuperToolTip9.MaxWidth = 500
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
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip10.Items.Add(ToolTipItem6)
        SuperToolTip10.MaxWidth = 500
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
        Me.Find_Type.Edit = Me.REP_Find_Type
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 92
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip11.Items.Add(ToolTipItem7)
        SuperToolTip11.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip11
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'REP_Find_Type
        '
        Me.REP_Find_Type.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.REP_Find_Type.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        Me.REP_Find_Type.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.REP_Find_Type.Name = "REP_Find_Type"
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 95
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip12.Items.Add(ToolTipItem8)
        SuperToolTip12.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip12
        '
        'BTN_Add_Record
        '
        Me.BTN_Add_Record.Caption = "Προσθήκη"
        Me.BTN_Add_Record.Id = 96
        Me.BTN_Add_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Record.Name = "BTN_Add_Record"
        Me.BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Caption = "Διαχείριση"
        Me.BTN_Edit_Record.Id = 97
        Me.BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Caption = "Διαγραφή"
        Me.BTN_Remove_Record.Id = 98
        Me.BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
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
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός α" &
    "πό τα αποθηκευμένα φίλτρα.<color>"
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip13.Items.Add(ToolTipItem9)
        SuperToolTip13.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip13
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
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
        Me.Pull_Down_Menu_Filters.Id = 110
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Me.Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip14.Items.Add(ToolTipItem10)
        SuperToolTip14.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip14
        Me.Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'BTN_Update_Filter
        '
        Me.BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        Me.BTN_Update_Filter.Id = 111
        Me.BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Update_Filter.Name = "BTN_Update_Filter"
        '
        'BTN_Rename_Filter
        '
        Me.BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        Me.BTN_Rename_Filter.Id = 112
        Me.BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup3, Me.RibbonPageGroup8, Me.RibbonPageGroup6})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Επιλογές"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.DT_Date_Apo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.DT_Date_Ews)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup1.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.AllowTextClipping = False
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Add_Record, True)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Edit_Record)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Remove_Record)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Διαχείριση Εγγραφών"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.LUE_Row_Filter)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Pull_Down_Menu_Filters)
        Me.RibbonPageGroup8.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Preview)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Print)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup6.Text = "Ενέργειες"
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
        'StatusStrip1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.StatusStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.TLS_Item_Ypoloipo_Apo_Metafora, Me.ToolStripStatusLabel5, Me.TLS_Item_Ypoloipo_Periodou, Me.ToolStripStatusLabel4, Me.TLS_Item_Ypoloipo_Synoliko})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 685)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1508, 29)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripStatusLabel2.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(208, 24)
        Me.ToolStripStatusLabel2.Text = "Υπόλοιπο (Από Μεταφορά):"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TLS_Item_Ypoloipo_Apo_Metafora
        '
        Me.TLS_Item_Ypoloipo_Apo_Metafora.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLS_Item_Ypoloipo_Apo_Metafora.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Right Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TLS_Item_Ypoloipo_Apo_Metafora.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TLS_Item_Ypoloipo_Apo_Metafora.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TLS_Item_Ypoloipo_Apo_Metafora.ForeColor = System.Drawing.Color.Blue
        Me.TLS_Item_Ypoloipo_Apo_Metafora.Margin = New System.Windows.Forms.Padding(0, 3, 4, 2)
        Me.TLS_Item_Ypoloipo_Apo_Metafora.Name = "TLS_Item_Ypoloipo_Apo_Metafora"
        Me.TLS_Item_Ypoloipo_Apo_Metafora.Size = New System.Drawing.Size(53, 24)
        Me.TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
        Me.TLS_Item_Ypoloipo_Apo_Metafora.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripStatusLabel5.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(166, 24)
        Me.ToolStripStatusLabel5.Text = "Υπόλοιπο (Περιόδου):"
        Me.ToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TLS_Item_Ypoloipo_Periodou
        '
        Me.TLS_Item_Ypoloipo_Periodou.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLS_Item_Ypoloipo_Periodou.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Right Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TLS_Item_Ypoloipo_Periodou.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TLS_Item_Ypoloipo_Periodou.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TLS_Item_Ypoloipo_Periodou.ForeColor = System.Drawing.Color.Blue
        Me.TLS_Item_Ypoloipo_Periodou.Margin = New System.Windows.Forms.Padding(0, 3, 4, 2)
        Me.TLS_Item_Ypoloipo_Periodou.Name = "TLS_Item_Ypoloipo_Periodou"
        Me.TLS_Item_Ypoloipo_Periodou.Size = New System.Drawing.Size(53, 24)
        Me.TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
        Me.TLS_Item_Ypoloipo_Periodou.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripStatusLabel4.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(162, 24)
        Me.ToolStripStatusLabel4.Text = "Υπόλοιπο (Συνολικό):"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TLS_Item_Ypoloipo_Synoliko
        '
        Me.TLS_Item_Ypoloipo_Synoliko.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLS_Item_Ypoloipo_Synoliko.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Right Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TLS_Item_Ypoloipo_Synoliko.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TLS_Item_Ypoloipo_Synoliko.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TLS_Item_Ypoloipo_Synoliko.ForeColor = System.Drawing.Color.Red
        Me.TLS_Item_Ypoloipo_Synoliko.Name = "TLS_Item_Ypoloipo_Synoliko"
        Me.TLS_Item_Ypoloipo_Synoliko.Size = New System.Drawing.Size(53, 24)
        Me.TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
        Me.TLS_Item_Ypoloipo_Synoliko.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1508, 535)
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
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'foros_Economics
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1508, 714)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.PopupControlContainer1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.IconOptions.Image = CType(resources.GetObject("foros_Economics.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "foros_Economics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Οικονομικές Κινήσεις Απόδοσης Φόρου Εισοδήματος"
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Date_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Find_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
