Partial Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Image_Gallery))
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
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GV_Layout = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.Col_LO_Image = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.REP_LO_PictureEdit = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.layoutViewField_LayoutViewColumn2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Perigrafh = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_L0_ID = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Diastash = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Kathgoria = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_3 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Hm_Kataxwrhshs = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_4 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Xrhsths_Kataxwrhshs = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_5 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Hm_Tropopoihshs = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_6 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.Col_LO_Xrhsths_Tropopoihshs = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_7 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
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
        Me.Combo_Kathgories_Filters = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Kathgories = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Chk_Tables = New DevExpress.XtraBars.BarCheckItem()
        Me.Chk_List = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.LUE_Kathgories_Edit = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Kathgories_Edit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarButtonGroup2 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BTN_Add_Kathgoria = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Kathgoria = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Kathgoria = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Επι = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.TabbedGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.Group1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Group2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BTN_Mail_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Mail_XLS = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DragDropEvents2 = New DevExpress.Utils.DragDrop.DragDropEvents(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.GV_Layout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LO_PictureEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Kathgories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Kathgories_Edit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_Layout
        '
        Me.GV_Layout.CardMinSize = New System.Drawing.Size(486, 388)
        Me.GV_Layout.Columns.AddRange(New DevExpress.XtraGrid.Columns.LayoutViewColumn() {Me.Col_LO_Image, Me.Col_LO_Perigrafh, Me.Col_L0_ID, Me.Col_LO_Diastash, Me.Col_LO_Kathgoria, Me.Col_LO_Hm_Kataxwrhshs, Me.Col_LO_Xrhsths_Kataxwrhshs, Me.Col_LO_Hm_Tropopoihshs, Me.Col_LO_Xrhsths_Tropopoihshs})
        Me.GV_Layout.DetailHeight = 525
        Me.GV_Layout.GridControl = Me.Grid_List
        Me.GV_Layout.Name = "GV_Layout"
        Me.GV_Layout.OptionsView.ShowCardCaption = False
        Me.GV_Layout.OptionsView.ShowCardExpandButton = False
        Me.GV_Layout.OptionsView.ShowCardLines = False
        Me.GV_Layout.OptionsView.ShowFieldHints = False
        Me.GV_Layout.OptionsView.ShowHeaderPanel = False
        Me.GV_Layout.OptionsView.ViewMode = DevExpress.XtraGrid.Views.Layout.LayoutViewMode.MultiRow
        Me.GV_Layout.TemplateCard = Me.LayoutViewCard1
        '
        'Col_LO_Image
        '
        Me.Col_LO_Image.Caption = "Εικόνα"
        Me.Col_LO_Image.ColumnEdit = Me.REP_LO_PictureEdit
        Me.Col_LO_Image.FieldName = "Εικόνα"
        Me.Col_LO_Image.LayoutViewField = Me.layoutViewField_LayoutViewColumn2
        Me.Col_LO_Image.MinWidth = 30
        Me.Col_LO_Image.Name = "Col_LO_Image"
        Me.Col_LO_Image.UnboundDataType = GetType(Object)
        Me.Col_LO_Image.Width = 112
        '
        'REP_LO_PictureEdit
        '
        Me.REP_LO_PictureEdit.Name = "REP_LO_PictureEdit"
        Me.REP_LO_PictureEdit.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        '
        'layoutViewField_LayoutViewColumn2
        '
        Me.layoutViewField_LayoutViewColumn2.EditorPreferredWidth = 414
        Me.layoutViewField_LayoutViewColumn2.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn2.MaxSize = New System.Drawing.Size(384, 229)
        Me.layoutViewField_LayoutViewColumn2.MinSize = New System.Drawing.Size(36, 39)
        Me.layoutViewField_LayoutViewColumn2.Name = "layoutViewField_LayoutViewColumn2"
        Me.layoutViewField_LayoutViewColumn2.Size = New System.Drawing.Size(280, 168)
        Me.layoutViewField_LayoutViewColumn2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn2.TextLocation = DevExpress.Utils.Locations.Right
        Me.layoutViewField_LayoutViewColumn2.TextSize = New System.Drawing.Size(0, 0)
        Me.layoutViewField_LayoutViewColumn2.TextVisible = False
        '
        'Col_LO_Perigrafh
        '
        Me.Col_LO_Perigrafh.Caption = "Περιγραφή"
        Me.Col_LO_Perigrafh.FieldName = "Περιγραφή"
        Me.Col_LO_Perigrafh.LayoutViewField = Me.layoutViewField_LayoutViewColumn1
        Me.Col_LO_Perigrafh.MinWidth = 30
        Me.Col_LO_Perigrafh.Name = "Col_LO_Perigrafh"
        Me.Col_LO_Perigrafh.Width = 112
        '
        'layoutViewField_LayoutViewColumn1
        '
        Me.layoutViewField_LayoutViewColumn1.EditorPreferredWidth = 450
        Me.layoutViewField_LayoutViewColumn1.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn1.Name = "layoutViewField_LayoutViewColumn1"
        Me.layoutViewField_LayoutViewColumn1.Size = New System.Drawing.Size(304, 24)
        Me.layoutViewField_LayoutViewColumn1.TextLocation = DevExpress.Utils.Locations.Left
        Me.layoutViewField_LayoutViewColumn1.TextSize = New System.Drawing.Size(0, 0)
        Me.layoutViewField_LayoutViewColumn1.TextVisible = False
        '
        'Col_L0_ID
        '
        Me.Col_L0_ID.Caption = "Κωδ."
        Me.Col_L0_ID.FieldName = "Κωδ."
        Me.Col_L0_ID.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_1
        Me.Col_L0_ID.MinWidth = 30
        Me.Col_L0_ID.Name = "Col_L0_ID"
        Me.Col_L0_ID.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_1
        '
        Me.layoutViewField_LayoutViewColumn1_1.ContentHorzAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.layoutViewField_LayoutViewColumn1_1.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_1.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn1_1.MaxSize = New System.Drawing.Size(150, 36)
        Me.layoutViewField_LayoutViewColumn1_1.MinSize = New System.Drawing.Size(115, 36)
        Me.layoutViewField_LayoutViewColumn1_1.Name = "layoutViewField_LayoutViewColumn1_1"
        Me.layoutViewField_LayoutViewColumn1_1.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_1.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Diastash
        '
        Me.Col_LO_Diastash.Caption = "Διαστάσεις"
        Me.Col_LO_Diastash.FieldName = "Διαστάσεις"
        Me.Col_LO_Diastash.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_2
        Me.Col_LO_Diastash.MinWidth = 30
        Me.Col_LO_Diastash.Name = "Col_LO_Diastash"
        Me.Col_LO_Diastash.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_2
        '
        Me.layoutViewField_LayoutViewColumn1_2.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_2.Location = New System.Drawing.Point(0, 24)
        Me.layoutViewField_LayoutViewColumn1_2.Name = "layoutViewField_LayoutViewColumn1_2"
        Me.layoutViewField_LayoutViewColumn1_2.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_2.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Kathgoria
        '
        Me.Col_LO_Kathgoria.Caption = "Κατηγορία"
        Me.Col_LO_Kathgoria.FieldName = "Κατηγορία"
        Me.Col_LO_Kathgoria.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_3
        Me.Col_LO_Kathgoria.MinWidth = 30
        Me.Col_LO_Kathgoria.Name = "Col_LO_Kathgoria"
        Me.Col_LO_Kathgoria.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_3
        '
        Me.layoutViewField_LayoutViewColumn1_3.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_3.Location = New System.Drawing.Point(0, 48)
        Me.layoutViewField_LayoutViewColumn1_3.Name = "layoutViewField_LayoutViewColumn1_3"
        Me.layoutViewField_LayoutViewColumn1_3.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_3.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Hm_Kataxwrhshs
        '
        Me.Col_LO_Hm_Kataxwrhshs.Caption = "Ημ. Καταχώρησης"
        Me.Col_LO_Hm_Kataxwrhshs.FieldName = "Ημ. Καταχώρησης"
        Me.Col_LO_Hm_Kataxwrhshs.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_4
        Me.Col_LO_Hm_Kataxwrhshs.MinWidth = 30
        Me.Col_LO_Hm_Kataxwrhshs.Name = "Col_LO_Hm_Kataxwrhshs"
        Me.Col_LO_Hm_Kataxwrhshs.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_4
        '
        Me.layoutViewField_LayoutViewColumn1_4.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_4.Location = New System.Drawing.Point(0, 72)
        Me.layoutViewField_LayoutViewColumn1_4.Name = "layoutViewField_LayoutViewColumn1_4"
        Me.layoutViewField_LayoutViewColumn1_4.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_4.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Xrhsths_Kataxwrhshs
        '
        Me.Col_LO_Xrhsths_Kataxwrhshs.Caption = "Χρήστης Καταχώρησης"
        Me.Col_LO_Xrhsths_Kataxwrhshs.FieldName = "Χρήστης Καταχώρησης"
        Me.Col_LO_Xrhsths_Kataxwrhshs.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_5
        Me.Col_LO_Xrhsths_Kataxwrhshs.MinWidth = 30
        Me.Col_LO_Xrhsths_Kataxwrhshs.Name = "Col_LO_Xrhsths_Kataxwrhshs"
        Me.Col_LO_Xrhsths_Kataxwrhshs.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_5
        '
        Me.layoutViewField_LayoutViewColumn1_5.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_5.Location = New System.Drawing.Point(0, 96)
        Me.layoutViewField_LayoutViewColumn1_5.Name = "layoutViewField_LayoutViewColumn1_5"
        Me.layoutViewField_LayoutViewColumn1_5.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_5.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Hm_Tropopoihshs
        '
        Me.Col_LO_Hm_Tropopoihshs.Caption = "Ημ. Τελ. Τροποποίησης"
        Me.Col_LO_Hm_Tropopoihshs.FieldName = "Ημ. Τελευταίας Τροποποίησης"
        Me.Col_LO_Hm_Tropopoihshs.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_6
        Me.Col_LO_Hm_Tropopoihshs.MinWidth = 30
        Me.Col_LO_Hm_Tropopoihshs.Name = "Col_LO_Hm_Tropopoihshs"
        Me.Col_LO_Hm_Tropopoihshs.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_6
        '
        Me.layoutViewField_LayoutViewColumn1_6.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_6.Location = New System.Drawing.Point(0, 120)
        Me.layoutViewField_LayoutViewColumn1_6.Name = "layoutViewField_LayoutViewColumn1_6"
        Me.layoutViewField_LayoutViewColumn1_6.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_6.TextSize = New System.Drawing.Size(208, 19)
        '
        'Col_LO_Xrhsths_Tropopoihshs
        '
        Me.Col_LO_Xrhsths_Tropopoihshs.Caption = "Χρήστης Τελ. Τροποποίησης"
        Me.Col_LO_Xrhsths_Tropopoihshs.FieldName = "Χρήστης Τελευταίας Τροποποίησης"
        Me.Col_LO_Xrhsths_Tropopoihshs.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_7
        Me.Col_LO_Xrhsths_Tropopoihshs.MinWidth = 30
        Me.Col_LO_Xrhsths_Tropopoihshs.Name = "Col_LO_Xrhsths_Tropopoihshs"
        Me.Col_LO_Xrhsths_Tropopoihshs.Width = 112
        '
        'layoutViewField_LayoutViewColumn1_7
        '
        Me.layoutViewField_LayoutViewColumn1_7.EditorPreferredWidth = 199
        Me.layoutViewField_LayoutViewColumn1_7.Location = New System.Drawing.Point(0, 144)
        Me.layoutViewField_LayoutViewColumn1_7.Name = "layoutViewField_LayoutViewColumn1_7"
        Me.layoutViewField_LayoutViewColumn1_7.Size = New System.Drawing.Size(280, 24)
        Me.layoutViewField_LayoutViewColumn1_7.TextSize = New System.Drawing.Size(208, 19)
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GridLevelNode1.LevelTemplate = Me.GV_Layout
        GridLevelNode1.RelationName = "Level1"
        Me.Grid_List.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.MenuManager = Me.RibbonControl1
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_LO_PictureEdit})
        Me.Grid_List.Size = New System.Drawing.Size(2205, 632)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ToolTipController = Me.ToolTipController1
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Layout})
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
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Export_PDF, Me.BTN_Export_XLSX, Me.BTN_Export_DOCX, Me.Chk_Show_Find, Me.Chk_Show_Row_Filters, Me.BTN_Restore_Layout, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter, Me.BTN_Add_Record, Me.BTN_Edit_Record, Me.BTN_Remove_Record, Me.Find_Type, Me.LUE_Row_Filter, Me.Combo_Kathgories_Filters, Me.Chk_Tables, Me.Chk_List, Me.BarButtonItem1, Me.BarButtonGroup1, Me.BarButtonGroup2, Me.BarStaticItem5, Me.LUE_Kathgories_Edit, Me.BTN_Add_Kathgoria, Me.BTN_Delete_Kathgoria, Me.BTN_Rename_Kathgoria})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.RibbonControl1.MaxItemId = 194
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 742
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage4, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1, Me.REP_LUE_Row_Filter, Me.REP_Combo_Kathgories, Me.REP_LUE_Kathgories_Edit})
        Me.RibbonControl1.Size = New System.Drawing.Size(2205, 219)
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
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τ" &
    "α αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές" &
    " αναζήτησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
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
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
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
        Me.Chk_Show_Find.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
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
        Me.Chk_Show_Row_Filters.Id = 49
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        Me.Chk_Show_Row_Filters.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip6
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 95
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip7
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
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip8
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
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Προσθήκη Εγγραφής"
        ToolTipItem9.Text = "Προσθέτει νέα εγγραφή στην λίστα."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.BTN_Add_Record.SuperTip = SuperToolTip9
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Caption = "Τροποποίηση"
        Me.BTN_Edit_Record.Id = 129
        Me.BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Τροποποίησης Εγγραφής"
        ToolTipItem10.Text = "Ανοίγει παράθυρο για τροποποίηση της επιλεγμένης εγγραφής." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Μπορείτε επίσης να κ" &
    "άνετε και Double Click στην εγγραφή."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.BTN_Edit_Record.SuperTip = SuperToolTip10
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Caption = "Διαγραφή"
        Me.BTN_Remove_Record.Id = 130
        Me.BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove_Record.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Διαγραφή Εγγραφής"
        ToolTipItem11.Text = "Διαγράφει την επιλεγμένη εγγραφή."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.BTN_Remove_Record.SuperTip = SuperToolTip11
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
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.Find_Type.SuperTip = SuperToolTip12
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
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem13.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<c" &
    "olor>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 500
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
        'Combo_Kathgories_Filters
        '
        Me.Combo_Kathgories_Filters.Edit = Me.REP_Combo_Kathgories
        Me.Combo_Kathgories_Filters.EditWidth = 180
        Me.Combo_Kathgories_Filters.Id = 153
        Me.Combo_Kathgories_Filters.Name = "Combo_Kathgories_Filters"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Εργαζόμενοι"
        ToolTipItem14.Text = "Επιλογή των επιθυμητών εργαζόμενων για αναζήτηση και προβολή μισθοδοσίας στην λί" &
    "στα."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.Combo_Kathgories_Filters.SuperTip = SuperToolTip14
        '
        'REP_Combo_Kathgories
        '
        Me.REP_Combo_Kathgories.AutoHeight = False
        Me.REP_Combo_Kathgories.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Kathgories.Name = "REP_Combo_Kathgories"
        '
        'Chk_Tables
        '
        Me.Chk_Tables.Caption = "Κάρτες"
        Me.Chk_Tables.Id = 156
        Me.Chk_Tables.ImageOptions.Image = CType(resources.GetObject("Chk_Tables.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Tables.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Tables.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Tables.LargeWidth = 60
        Me.Chk_Tables.Name = "Chk_Tables"
        '
        'Chk_List
        '
        Me.Chk_List.BindableChecked = True
        Me.Chk_List.Caption = "Λίστα"
        Me.Chk_List.Checked = True
        Me.Chk_List.Id = 157
        Me.Chk_List.ImageOptions.Image = CType(resources.GetObject("Chk_List.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_List.ImageOptions.LargeImage = CType(resources.GetObject("Chk_List.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_List.LargeWidth = 60
        Me.Chk_List.Name = "Chk_List"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Προσθήκη"
        Me.BarButtonItem1.Id = 162
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "BarButtonGroup1"
        Me.BarButtonGroup1.Id = 183
        Me.BarButtonGroup1.ItemLinks.Add(Me.BarStaticItem5)
        Me.BarButtonGroup1.ItemLinks.Add(Me.LUE_Kathgories_Edit)
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Κατηγορίες:"
        Me.BarStaticItem5.Id = 185
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'LUE_Kathgories_Edit
        '
        Me.LUE_Kathgories_Edit.Caption = "BarEditItem3"
        Me.LUE_Kathgories_Edit.Edit = Me.REP_LUE_Kathgories_Edit
        Me.LUE_Kathgories_Edit.EditWidth = 180
        Me.LUE_Kathgories_Edit.Id = 186
        Me.LUE_Kathgories_Edit.Name = "LUE_Kathgories_Edit"
        '
        'REP_LUE_Kathgories_Edit
        '
        Me.REP_LUE_Kathgories_Edit.AutoHeight = False
        Me.REP_LUE_Kathgories_Edit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Kathgories_Edit.Name = "REP_LUE_Kathgories_Edit"
        '
        'BarButtonGroup2
        '
        Me.BarButtonGroup2.Caption = "BarButtonGroup2"
        Me.BarButtonGroup2.Id = 184
        Me.BarButtonGroup2.ItemLinks.Add(Me.BTN_Add_Kathgoria)
        Me.BarButtonGroup2.ItemLinks.Add(Me.BTN_Rename_Kathgoria)
        Me.BarButtonGroup2.ItemLinks.Add(Me.BTN_Delete_Kathgoria)
        Me.BarButtonGroup2.Name = "BarButtonGroup2"
        '
        'BTN_Add_Kathgoria
        '
        Me.BTN_Add_Kathgoria.Caption = "Προσθήκη    "
        Me.BTN_Add_Kathgoria.Id = 188
        Me.BTN_Add_Kathgoria.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Kathgoria.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Kathgoria.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Add_Kathgoria.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Add_Kathgoria.Name = "BTN_Add_Kathgoria"
        Me.BTN_Add_Kathgoria.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Rename_Kathgoria
        '
        Me.BTN_Rename_Kathgoria.Caption = "Μετονομασία"
        Me.BTN_Rename_Kathgoria.Id = 190
        Me.BTN_Rename_Kathgoria.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Kathgoria.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Kathgoria.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Rename_Kathgoria.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Rename_Kathgoria.Name = "BTN_Rename_Kathgoria"
        Me.BTN_Rename_Kathgoria.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Delete_Kathgoria
        '
        Me.BTN_Delete_Kathgoria.Caption = "Διαγραφή    "
        Me.BTN_Delete_Kathgoria.Id = 189
        Me.BTN_Delete_Kathgoria.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Kathgoria.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Kathgoria.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Kathgoria.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Kathgoria.Name = "BTN_Delete_Kathgoria"
        Me.BTN_Delete_Kathgoria.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.RibbonPageGroup4, Me.RibbonPageGroup3, Me.Επι})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Αναζήτηση"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Kathgories_Filters)
        Me.RibbonPageGroup5.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.OneRow
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowTextClipping = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Add_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Edit_Record)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Remove_Record)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Διαχείριση Εγγραφών"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Chk_List)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Chk_Tables)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Επιλογές Προβολής"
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
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8})
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Επεξεργασία"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonGroup1)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonGroup2)
        Me.RibbonPageGroup8.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Επεξεργασία Κατηγοριών"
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
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "TemplateCard"
        Me.LayoutViewCard1.GroupBordersVisible = False
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn1, Me.TabbedGroup1})
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "TemplateCard"
        '
        'TabbedGroup1
        '
        Me.TabbedGroup1.CustomizationFormText = "TabbedGroup1"
        Me.TabbedGroup1.Location = New System.Drawing.Point(0, 24)
        Me.TabbedGroup1.Name = "TabbedGroup1"
        Me.TabbedGroup1.SelectedTabPage = Me.Group1
        Me.TabbedGroup1.Size = New System.Drawing.Size(304, 215)
        Me.TabbedGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Group1, Me.Group2})
        '
        'Group1
        '
        Me.Group1.AppearanceGroup.BackColor = System.Drawing.Color.Red
        Me.Group1.AppearanceGroup.BorderColor = System.Drawing.Color.Red
        Me.Group1.AppearanceGroup.Options.UseBackColor = True
        Me.Group1.AppearanceGroup.Options.UseBorderColor = True
        Me.Group1.AppearanceItemCaption.BackColor = System.Drawing.Color.Red
        Me.Group1.AppearanceItemCaption.BorderColor = System.Drawing.Color.Red
        Me.Group1.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.Group1.AppearanceItemCaption.Options.UseBackColor = True
        Me.Group1.AppearanceItemCaption.Options.UseBorderColor = True
        Me.Group1.AppearanceItemCaption.Options.UseForeColor = True
        Me.Group1.CustomizationFormText = "Εικόνα"
        Me.Group1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn2})
        Me.Group1.Location = New System.Drawing.Point(0, 0)
        Me.Group1.Name = "Group1"
        Me.Group1.OptionsItemText.TextToControlDistance = 3
        Me.Group1.Size = New System.Drawing.Size(280, 168)
        Me.Group1.Text = "Εικόνα"
        '
        'Group2
        '
        Me.Group2.CustomizationFormText = "Στοιχεία Εγγραφής"
        Me.Group2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn1_2, Me.layoutViewField_LayoutViewColumn1_1, Me.layoutViewField_LayoutViewColumn1_3, Me.layoutViewField_LayoutViewColumn1_4, Me.layoutViewField_LayoutViewColumn1_5, Me.layoutViewField_LayoutViewColumn1_6, Me.layoutViewField_LayoutViewColumn1_7})
        Me.Group2.Location = New System.Drawing.Point(0, 0)
        Me.Group2.Name = "Group2"
        Me.Group2.OptionsItemText.TextToControlDistance = 3
        Me.Group2.Size = New System.Drawing.Size(280, 168)
        Me.Group2.Text = "Στοιχεία Εγγραφής"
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
        Me.SplitContainerControl1.IsSplitterFixed = True
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 219)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitContainerControl1.Size = New System.Drawing.Size(2205, 632)
        Me.SplitContainerControl1.SplitterPosition = 582
        Me.SplitContainerControl1.TabIndex = 1
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Image_Gallery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2205, 851)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Image_Gallery.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(1313, 614)
        Me.Name = "Image_Gallery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Συλλογή Εικόνων"
        CType(Me.GV_Layout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LO_PictureEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Kathgories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Kathgories_Edit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
