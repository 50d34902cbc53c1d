Partial Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Astheneis))
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem24 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem25 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem26 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem27 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem28 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem29 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem30 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem31 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem32 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem32 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem33 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Find_Type = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        BTN_Report_1 = New DevExpress.XtraBars.BarButtonItem()
        RDG_Energa = New DevExpress.XtraBars.BarEditItem()
        REP_RDG_Energa = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Grid_List = New DevExpress.XtraGrid.GridControl()
        GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(components)
        LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(REP_RDG_Energa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.Panel1.SuspendLayout()
        CType(SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainerControl1.SuspendLayout()
        CType(LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' RibbonControl1
        ' 
        RibbonControl1.EmptyAreaImageOptions.ImagePadding = New Padding(67, 66, 67, 66)
        RibbonControl1.ExpandCollapseItem.Id = 0
        RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {RibbonControl1.ExpandCollapseItem, BTN_Refresh, BTN_Restore_Layout, Chk_Show_Find, Find_Type, Chk_Show_Row_Filters, BTN_Add_Record, BTN_Edit_Record, BTN_Remove_Record, BTN_Export_XLSX, LUE_Row_Filter, BTN_Save_Filter, BTN_Delete_Filter, BTN_Export_PDF, BTN_Export_DOCX, Pull_Down_Menu_Filters, BTN_Update_Filter, BTN_Rename_Filter, BTN_Report_1, RDG_Energa})
        RibbonControl1.Location = New Point(0, 0)
        RibbonControl1.Margin = New Padding(6, 6, 6, 6)
        RibbonControl1.MaxItemId = 25
        RibbonControl1.Name = "RibbonControl1"
        RibbonControl1.OptionsMenuMinWidth = 742
        RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {RibbonPage1, RibbonPage2, RibbonPage3})
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Refresh)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Restore_Layout, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_XLSX, True)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_PDF)
        RibbonControl1.QuickToolbarItemLinks.Add(BTN_Export_DOCX)
        RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemRadioGroup1, REP_LUE_Row_Filter, REP_RDG_Energa})
        RibbonControl1.Size = New Size(2148, 219)
        ' 
        ' BTN_Refresh
        ' 
        BTN_Refresh.Caption = "Ανανέωση Λίστας"
        BTN_Refresh.Id = 1
        BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), Image)
        BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), Image)
        BTN_Refresh.LargeWidth = 80
        BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem24.ImageOptions.Image = CType(resources.GetObject("resource.Image"), Image)
        ToolTipTitleItem24.Text = "Info"
        ToolTipItem25.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & vbCrLf & vbCrLf & "<color=Teal>Ανανεώνει τα αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης που έχετε ορίσει.</color>" & vbCrLf
        SuperToolTip7.Items.Add(ToolTipTitleItem24)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem24)
        SuperToolTip7.Items.Add(ToolTipItem25)
        SuperToolTip7.MaxWidth = 500
        BTN_Refresh.SuperTip = SuperToolTip7
        ' 
        ' BTN_Restore_Layout
        ' 
        BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        BTN_Restore_Layout.Id = 2
        BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), Image)
        BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), Image)
        BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem25.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), Image)
        ToolTipTitleItem25.Text = "Info"
        ToolTipItem26.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem25)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem25)
        SuperToolTip8.Items.Add(ToolTipItem26)
        SuperToolTip8.MaxWidth = 500
        BTN_Restore_Layout.SuperTip = SuperToolTip8
        ' 
        ' Chk_Show_Find
        ' 
        Chk_Show_Find.Caption = "Αναζήτηση"
        Chk_Show_Find.Id = 4
        Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), Image)
        Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), Image)
        Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem26.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), Image)
        ToolTipTitleItem26.Text = "Info"
        ToolTipItem27.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem26)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem26)
        SuperToolTip9.Items.Add(ToolTipItem27)
        SuperToolTip9.MaxWidth = 500
        Chk_Show_Find.SuperTip = SuperToolTip9
        ' 
        ' Find_Type
        ' 
        Find_Type.Edit = RepositoryItemRadioGroup1
        Find_Type.EditHeight = 58
        Find_Type.EditValue = "1"
        Find_Type.EditWidth = 90
        Find_Type.Id = 5
        Find_Type.Name = "Find_Type"
        ToolTipTitleItem27.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), Image)
        ToolTipTitleItem27.Text = "Info"
        ToolTipItem28.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem27)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem27)
        SuperToolTip10.Items.Add(ToolTipItem28)
        SuperToolTip10.MaxWidth = 500
        Find_Type.SuperTip = SuperToolTip10
        Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' 
        ' RepositoryItemRadioGroup1
        ' 
        RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        ' 
        ' Chk_Show_Row_Filters
        ' 
        Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Chk_Show_Row_Filters.Id = 6
        Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), Image)
        Chk_Show_Row_Filters.LargeWidth = 60
        Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        ToolTipTitleItem28.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), Image)
        ToolTipTitleItem28.Text = "Info"
        ToolTipItem29.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem28)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem28)
        SuperToolTip11.Items.Add(ToolTipItem29)
        SuperToolTip11.MaxWidth = 500
        Chk_Show_Row_Filters.SuperTip = SuperToolTip11
        ' 
        ' BTN_Add_Record
        ' 
        BTN_Add_Record.Caption = "Προσθήκη"
        BTN_Add_Record.Id = 8
        BTN_Add_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Record.ImageOptions.Image"), Image)
        BTN_Add_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Record.ImageOptions.LargeImage"), Image)
        BTN_Add_Record.Name = "BTN_Add_Record"
        BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' 
        ' BTN_Edit_Record
        ' 
        BTN_Edit_Record.Caption = "Διαχείριση"
        BTN_Edit_Record.Id = 9
        BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), Image)
        BTN_Edit_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.LargeImage"), Image)
        BTN_Edit_Record.Name = "BTN_Edit_Record"
        BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' 
        ' BTN_Remove_Record
        ' 
        BTN_Remove_Record.Caption = "Διαγραφή"
        BTN_Remove_Record.Id = 10
        BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), Image)
        BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), Image)
        BTN_Remove_Record.Name = "BTN_Remove_Record"
        BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' 
        ' BTN_Export_XLSX
        ' 
        BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        BTN_Export_XLSX.Id = 11
        BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), Image)
        BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), Image)
        BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem29.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), Image)
        ToolTipTitleItem29.Text = "Info"
        ToolTipItem30.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip12.Items.Add(ToolTipTitleItem29)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem29)
        SuperToolTip12.Items.Add(ToolTipItem30)
        SuperToolTip12.MaxWidth = 500
        BTN_Export_XLSX.SuperTip = SuperToolTip12
        ' 
        ' LUE_Row_Filter
        ' 
        LUE_Row_Filter.Edit = REP_LUE_Row_Filter
        LUE_Row_Filter.EditWidth = 165
        LUE_Row_Filter.Id = 13
        LUE_Row_Filter.ImageOptions.Image = My.Resources.Resources.sortandfilter_16x16
        LUE_Row_Filter.ImageOptions.LargeImage = My.Resources.Resources.sortandfilter_32x32
        LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem30.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), Image)
        ToolTipTitleItem30.Text = "Info"
        ToolTipItem31.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<col" &
    "or>"
        SuperToolTip13.Items.Add(ToolTipTitleItem30)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem30)
        SuperToolTip13.Items.Add(ToolTipItem31)
        SuperToolTip13.MaxWidth = 500
        LUE_Row_Filter.SuperTip = SuperToolTip13
        LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' 
        ' REP_LUE_Row_Filter
        ' 
        REP_LUE_Row_Filter.AutoHeight = False
        REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        ' 
        ' BTN_Save_Filter
        ' 
        BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        BTN_Save_Filter.Id = 14
        BTN_Save_Filter.ImageOptions.Image = My.Resources.Resources.add_16x16
        BTN_Save_Filter.ImageOptions.LargeImage = My.Resources.Resources.add_32x32
        BTN_Save_Filter.Name = "BTN_Save_Filter"
        BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' 
        ' BTN_Delete_Filter
        ' 
        BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        BTN_Delete_Filter.Id = 15
        BTN_Delete_Filter.ImageOptions.Image = My.Resources.Resources.remove_16x16
        BTN_Delete_Filter.ImageOptions.LargeImage = My.Resources.Resources.remove_32x32
        BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ' 
        ' BTN_Export_PDF
        ' 
        BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        BTN_Export_PDF.Id = 16
        BTN_Export_PDF.ImageOptions.Image = My.Resources.Resources.exporttopdf_16x16
        BTN_Export_PDF.ImageOptions.LargeImage = My.Resources.Resources.exporttopdf_32x32
        BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem31.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), Image)
        ToolTipTitleItem31.Text = "Info"
        ToolTipItem32.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip14.Items.Add(ToolTipTitleItem31)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem31)
        SuperToolTip14.Items.Add(ToolTipItem32)
        SuperToolTip14.MaxWidth = 500
        BTN_Export_PDF.SuperTip = SuperToolTip14
        ' 
        ' BTN_Export_DOCX
        ' 
        BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        BTN_Export_DOCX.Id = 17
        BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.Image"), Image)
        BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOCX.ImageOptions.LargeImage"), Image)
        BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem32.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), Image)
        ToolTipTitleItem32.Text = "Info"
        ToolTipItem33.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip15.Items.Add(ToolTipTitleItem32)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem32)
        SuperToolTip15.Items.Add(ToolTipItem33)
        SuperToolTip15.MaxWidth = 500
        BTN_Export_DOCX.SuperTip = SuperToolTip15
        ' 
        ' Pull_Down_Menu_Filters
        ' 
        Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Pull_Down_Menu_Filters.Id = 18
        Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), Image)
        Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), Image)
        Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(BTN_Rename_Filter)})
        Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem33.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), Image)
        ToolTipTitleItem33.Text = "Info"
        ToolTipItem34.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip16.Items.Add(ToolTipTitleItem33)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem33)
        SuperToolTip16.Items.Add(ToolTipItem34)
        SuperToolTip16.MaxWidth = 500
        Pull_Down_Menu_Filters.SuperTip = SuperToolTip16
        Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' 
        ' BTN_Update_Filter
        ' 
        BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        BTN_Update_Filter.Id = 19
        BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), Image)
        BTN_Update_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.LargeImage"), Image)
        BTN_Update_Filter.Name = "BTN_Update_Filter"
        ' 
        ' BTN_Rename_Filter
        ' 
        BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        BTN_Rename_Filter.Id = 20
        BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), Image)
        BTN_Rename_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.LargeImage"), Image)
        BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        ' 
        ' BTN_Report_1
        ' 
        BTN_Report_1.Caption = "Not Ready"
        BTN_Report_1.Enabled = False
        BTN_Report_1.Id = 21
        BTN_Report_1.ImageOptions.Image = CType(resources.GetObject("BTN_Report_1.ImageOptions.Image"), Image)
        BTN_Report_1.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Report_1.ImageOptions.LargeImage"), Image)
        BTN_Report_1.Name = "BTN_Report_1"
        ' 
        ' RDG_Energa
        ' 
        RDG_Energa.Edit = REP_RDG_Energa
        RDG_Energa.EditHeight = 80
        RDG_Energa.EditValue = "2"
        RDG_Energa.EditWidth = 80
        RDG_Energa.Id = 23
        RDG_Energa.Name = "RDG_Energa"
        ' 
        ' REP_RDG_Energa
        ' 
        REP_RDG_Energa.Columns = 1
        REP_RDG_Energa.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Όλοι"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ενεργοί"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Ανενεργοί")})
        REP_RDG_Energa.Name = "REP_RDG_Energa"
        ' 
        ' RibbonPage1
        ' 
        RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup5, RibbonPageGroup2, RibbonPageGroup1, RibbonPageGroup4})
        RibbonPage1.Name = "RibbonPage1"
        RibbonPage1.Text = "Αναζήτηση Δεδομένων"
        ' 
        ' RibbonPageGroup5
        ' 
        RibbonPageGroup5.ItemLinks.Add(BTN_Refresh)
        RibbonPageGroup5.Name = "RibbonPageGroup5"
        ' 
        ' RibbonPageGroup2
        ' 
        RibbonPageGroup2.AllowTextClipping = False
        RibbonPageGroup2.ItemLinks.Add(RDG_Energa)
        RibbonPageGroup2.Name = "RibbonPageGroup2"
        RibbonPageGroup2.Text = "Επιλογές Αναζήτησης"
        ' 
        ' RibbonPageGroup1
        ' 
        RibbonPageGroup1.AllowTextClipping = False
        RibbonPageGroup1.ItemLinks.Add(BTN_Add_Record)
        RibbonPageGroup1.ItemLinks.Add(BTN_Edit_Record)
        RibbonPageGroup1.ItemLinks.Add(BTN_Remove_Record)
        RibbonPageGroup1.Name = "RibbonPageGroup1"
        RibbonPageGroup1.Text = "Διαχείριση Εγγραφών"
        ' 
        ' RibbonPageGroup4
        ' 
        RibbonPageGroup4.ItemLinks.Add(Chk_Show_Find)
        RibbonPageGroup4.ItemLinks.Add(Find_Type)
        RibbonPageGroup4.ItemLinks.Add(Chk_Show_Row_Filters)
        RibbonPageGroup4.ItemLinks.Add(LUE_Row_Filter)
        RibbonPageGroup4.ItemLinks.Add(Pull_Down_Menu_Filters)
        RibbonPageGroup4.Name = "RibbonPageGroup4"
        RibbonPageGroup4.Text = "Επιλογές Φίλτρων"
        ' 
        ' RibbonPage2
        ' 
        RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup3})
        RibbonPage2.Name = "RibbonPage2"
        RibbonPage2.Text = "Εξαγωγή Δεδομένων"
        ' 
        ' RibbonPageGroup3
        ' 
        RibbonPageGroup3.ItemLinks.Add(BTN_Export_XLSX)
        RibbonPageGroup3.ItemLinks.Add(BTN_Export_PDF)
        RibbonPageGroup3.ItemLinks.Add(BTN_Export_DOCX)
        RibbonPageGroup3.Name = "RibbonPageGroup3"
        ' 
        ' RibbonPage3
        ' 
        RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup6})
        RibbonPage3.Name = "RibbonPage3"
        RibbonPage3.Text = "Αναφορές"
        ' 
        ' RibbonPageGroup6
        ' 
        RibbonPageGroup6.ItemLinks.Add(BTN_Report_1)
        RibbonPageGroup6.Name = "RibbonPageGroup6"
        ' 
        ' Grid_List
        ' 
        Grid_List.Dock = DockStyle.Fill
        Grid_List.EmbeddedNavigator.Margin = New Padding(4, 4, 4, 4)
        Grid_List.Location = New Point(0, 0)
        Grid_List.MainView = GV_List
        Grid_List.Margin = New Padding(4, 4, 4, 4)
        Grid_List.MenuManager = RibbonControl1
        Grid_List.Name = "Grid_List"
        Grid_List.Size = New Size(2148, 930)
        Grid_List.TabIndex = 1
        Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {GV_List})
        ' 
        ' GV_List
        ' 
        GV_List.DetailHeight = 525
        GV_List.GridControl = Grid_List
        GV_List.Name = "GV_List"
        GV_List.OptionsEditForm.PopupEditFormWidth = 1200
        GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        ' 
        ' SplitContainerControl1
        ' 
        SplitContainerControl1.Dock = DockStyle.Fill
        SplitContainerControl1.IsSplitterFixed = True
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
        SplitContainerControl1.Size = New Size(2148, 930)
        SplitContainerControl1.SplitterPosition = 1002
        SplitContainerControl1.TabIndex = 3
        SplitContainerControl1.ToolTipController = DefaultToolTipController1.DefaultController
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
        ' LayoutViewCard1
        ' 
        LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        LayoutViewCard1.Name = "LayoutViewCard1"
        ' 
        ' SplashScreenManager1
        ' 
        SplashScreenManager1.ClosingDelay = 500
        ' 
        ' Astheneis
        ' 
        DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        AutoScaleDimensions = New SizeF(9F, 19F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(2148, 1149)
        Controls.Add(SplitContainerControl1)
        Controls.Add(RibbonControl1)
        IconOptions.Image = CType(resources.GetObject("Astheneis.IconOptions.Image"), Image)
        Margin = New Padding(4, 4, 4, 4)
        Name = "Astheneis"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Λίστα Ασθενών"
        CType(RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(REP_RDG_Energa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainerControl1.ResumeLayout(False)
        CType(LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
