<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Misthos_Ergazomenou
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Misthos_Ergazomenou))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem44 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem44 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem44 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem37 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem37 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem38 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem38 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem40 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem40 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem40 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Λίστας = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemRadioGroup3 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Grid_List.Size = New System.Drawing.Size(1899, 674)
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
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(67, 66, 67, 66)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BTN_Add_Record, Me.BTN_Edit_Record, Me.BTN_Remove_Record, Me.Find_Type, Me.LUE_Row_Filter})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.RibbonControl1.MaxItemId = 137
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 742
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.Λίστας})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup3, Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter})
        Me.RibbonControl1.Size = New System.Drawing.Size(1899, 219)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 3
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτελέσμ" &
    "ατα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης" &
    " που έχετε ορίσει.<color>"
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
        ToolTipTitleItem6.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem6)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip2.Items.Add(ToolTipItem6)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip2
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 6
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem2)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip3.Items.Add(ToolTipItem2)
        SuperToolTip3.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip3
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 35
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip4.Items.Add(ToolTipItem7)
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
        Me.Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem44.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem44.Text = "Info"
        ToolTipItem44.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip22.Items.Add(ToolTipTitleItem44)
        SuperToolTip22.Items.Add(ToolTipSeparatorItem44)
        SuperToolTip22.Items.Add(ToolTipItem44)
        SuperToolTip22.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip22
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 49
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip33.Items.Add(ToolTipTitleItem3)
        SuperToolTip33.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip33.Items.Add(ToolTipItem3)
        SuperToolTip33.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip33
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 95
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem8)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip5.Items.Add(ToolTipItem8)
        SuperToolTip5.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip5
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
        'Pull_Down_Menu_Filters
        '
        Me.Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Me.Pull_Down_Menu_Filters.Id = 125
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        Me.Pull_Down_Menu_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem9)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip6.Items.Add(ToolTipItem9)
        SuperToolTip6.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip6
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
        'BTN_Add_Record
        '
        Me.BTN_Add_Record.Caption = "Προσθήκη"
        Me.BTN_Add_Record.Id = 128
        Me.BTN_Add_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Record.Name = "BTN_Add_Record"
        Me.BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Προσθήκη Εγγραφής"
        ToolTipItem10.Text = "Προσθέτει νέα εγγραφή στην λίστα."
        SuperToolTip7.Items.Add(ToolTipTitleItem10)
        SuperToolTip7.Items.Add(ToolTipItem10)
        Me.BTN_Add_Record.SuperTip = SuperToolTip7
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Caption = "Διαχείριση"
        Me.BTN_Edit_Record.Id = 129
        Me.BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Τροποποίησης Εγγραφής"
        ToolTipItem11.Text = "Ανοίγει παράθυρο για τροποποίηση της επιλεγμένης εγγραφής." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Μπορείτε επίσης να κ" &
    "άνετε και Double Click στην εγγραφή."
        SuperToolTip8.Items.Add(ToolTipTitleItem11)
        SuperToolTip8.Items.Add(ToolTipItem11)
        Me.BTN_Edit_Record.SuperTip = SuperToolTip8
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Caption = "Διαγραφή"
        Me.BTN_Remove_Record.Id = 130
        Me.BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem37.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem37.Text = "Διαγραφή Εγγραφής"
        ToolTipItem37.Text = "Διαγράφει την επιλεγμένη εγγραφή."
        SuperToolTip17.Items.Add(ToolTipTitleItem37)
        SuperToolTip17.Items.Add(ToolTipItem37)
        Me.BTN_Remove_Record.SuperTip = SuperToolTip17
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup1
        Me.Find_Type.EditHeight = 60
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 135
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem38.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem38.Text = "Info"
        ToolTipItem38.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem38.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip18.Items.Add(ToolTipTitleItem38)
        SuperToolTip18.Items.Add(ToolTipSeparatorItem38)
        SuperToolTip18.Items.Add(ToolTipItem38)
        SuperToolTip18.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip18
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα", True, Nothing, "Radio_Search_1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση", True, Nothing, "Radio_Search_2")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 136
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem40.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem40.Text = "Info"
        ToolTipItem40.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<col" &
    "or>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip20.Items.Add(ToolTipTitleItem40)
        SuperToolTip20.Items.Add(ToolTipSeparatorItem40)
        SuperToolTip20.Items.Add(ToolTipItem40)
        SuperToolTip20.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip20
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup4, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Επιλογές"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowTextClipping = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Add_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Edit_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Remove_Record)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Διαχείρηση Εγγραφών"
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
        'Λίστας
        '
        Me.Λίστας.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.Λίστας.Name = "Λίστας"
        Me.Λίστας.Text = "Εξαγωγή Εγγραφών Λίστας"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'RepositoryItemRadioGroup3
        '
        Me.RepositoryItemRadioGroup3.Name = "RepositoryItemRadioGroup3"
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
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 107
        Me.BarButtonItem5.Name = "BarButtonItem5"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1899, 674)
        Me.SplitContainerControl1.SplitterPosition = 702
        Me.SplitContainerControl1.TabIndex = 1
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
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Misthos_Ergazomenou
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1899, 893)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Misthos_Ergazomenou.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(925, 300)
        Me.Name = "Misthos_Ergazomenou"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Μισθού Εργαζόμενων (Εμφανίζονται μόνο οι ενεργοί Εργαζόμενοι)"
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BTN_Mail_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Mail_XLS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Επι As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Λίστας As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Add_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Edit_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Remove_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemRadioGroup3 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
End Class
