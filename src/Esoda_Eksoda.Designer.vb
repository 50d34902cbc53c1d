Partial Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Esoda_Eksoda))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GV_Mhnes = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Apo = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.REP_DT_Hm_Ews = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Chart = New DevExpress.XtraBars.BarCheckItem()
        Me.Combo_Chk_Edit = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Split_All = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Chart_Eth = New DevExpress.XtraCharts.ChartControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.GV_Mhnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Split_All, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Split_All.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Split_All.Panel1.SuspendLayout()
        CType(Me.Split_All.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Split_All.Panel2.SuspendLayout()
        Me.Split_All.SuspendLayout()
        CType(Me.Chart_Eth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GV_Mhnes
        '
        Me.GV_Mhnes.DetailHeight = 1728
        Me.GV_Mhnes.GridControl = Me.Grid_List
        Me.GV_Mhnes.Name = "GV_Mhnes"
        Me.GV_Mhnes.OptionsEditForm.PopupEditFormWidth = 4050
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(14, 14, 14, 14)
        LevelNode1.LevelTemplate = Me.GV_Mhnes
        LevelNode1.RelationName = "Level_Mhnes"
        Me.Grid_List.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {LevelNode1})
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(14, 14, 14, 14)
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.Grid_List.Size = New System.Drawing.Size(1912, 827)
        Me.Grid_List.TabIndex = 1
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Mhnes})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 1728
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 4050
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(150, 148, 150, 148)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BarStaticItem1, Me.BarStaticItem2, Me.DT_Hm_Apo, Me.DT_Hm_Ews, Me.BTN_Restore_Layout, Me.Chk_Chart, Me.Combo_Chk_Edit, Me.BTN_Export_XLSX})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(14, 14, 14, 14)
        Me.RibbonControl1.MaxItemId = 15
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 1669
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.REP_DT_Hm_Apo, Me.REP_DT_Hm_Ews, Me.REP_Combo})
        Me.RibbonControl1.Size = New System.Drawing.Size(1912, 219)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 1
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.LargeWidth = 80
        Me.BTN_Refresh.Name = "BTN_Refresh"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα " &
    "αποτελέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές α" &
    "ναζήτησης που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_Refresh.SuperTip = SuperToolTip1
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem1.Id = 2
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem2.Id = 3
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Edit = Me.REP_DT_Hm_Apo
        Me.DT_Hm_Apo.EditWidth = 90
        Me.DT_Hm_Apo.Id = 4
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
        Me.DT_Hm_Ews.EditWidth = 90
        Me.DT_Hm_Ews.Id = 5
        Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
        '
        'REP_DT_Hm_Ews
        '
        Me.REP_DT_Hm_Ews.AutoHeight = False
        Me.REP_DT_Hm_Ews.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_DT_Hm_Ews.Name = "REP_DT_Hm_Ews"
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 7
        Me.BTN_Restore_Layout.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.reset2_16x16
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = Global.SelteVel_ERP_Manager.My.Resources.Resources.reset2_32x32
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip2
        '
        'Chk_Chart
        '
        Me.Chk_Chart.Caption = "Ενεργοποίηση Γραφήματος"
        Me.Chk_Chart.Id = 8
        Me.Chk_Chart.ImageOptions.Image = CType(resources.GetObject("Chk_Chart.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Chart.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Chart.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Chart.Name = "Chk_Chart"
        Me.Chk_Chart.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'Combo_Chk_Edit
        '
        Me.Combo_Chk_Edit.Caption = "Επιλογή Στοιχείων"
        Me.Combo_Chk_Edit.Edit = Me.REP_Combo
        Me.Combo_Chk_Edit.EditValue = ""
        Me.Combo_Chk_Edit.EditWidth = 200
        Me.Combo_Chk_Edit.Enabled = False
        Me.Combo_Chk_Edit.Id = 10
        Me.Combo_Chk_Edit.Name = "Combo_Chk_Edit"
        '
        'REP_Combo
        '
        Me.REP_Combo.AutoHeight = False
        Me.REP_Combo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo.Name = "REP_Combo"
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX (Έτη)"
        Me.BTN_Export_XLSX.Id = 12
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup4})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Αναζήτηση Δεδομένων"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Apo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Ews)
        Me.RibbonPageGroup2.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Chk_Chart)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Chk_Edit)
        Me.RibbonPageGroup4.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Γραφήματα"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Εξαγωγή"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'Split_All
        '
        Me.Split_All.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Split_All.Appearance.Options.UseBackColor = True
        Me.Split_All.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split_All.Horizontal = False
        Me.Split_All.Location = New System.Drawing.Point(0, 219)
        Me.Split_All.Margin = New System.Windows.Forms.Padding(14, 14, 14, 14)
        Me.Split_All.Name = "Split_All"
        '
        'Split_All.Panel1
        '
        Me.Split_All.Panel1.Controls.Add(Me.Grid_List)
        Me.Split_All.Panel1.Text = "Panel1"
        '
        'Split_All.Panel2
        '
        Me.Split_All.Panel2.Controls.Add(Me.Chart_Eth)
        Me.Split_All.Panel2.Text = "Panel2"
        Me.Split_All.ShowSplitGlyph = DevExpress.Utils.DefaultBoolean.[True]
        Me.Split_All.Size = New System.Drawing.Size(1912, 842)
        Me.Split_All.SplitterPosition = 1707
        Me.Split_All.TabIndex = 5
        Me.Split_All.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Chart_Eth
        '
        Me.Chart_Eth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Eth.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Eth.Margin = New System.Windows.Forms.Padding(14, 14, 14, 14)
        Me.Chart_Eth.Name = "Chart_Eth"
        Me.Chart_Eth.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Eth.Size = New System.Drawing.Size(0, 0)
        Me.Chart_Eth.TabIndex = 0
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
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'DefaultToolTipController1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        '
        'Esoda_Eksoda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1912, 1061)
        Me.Controls.Add(Me.Split_All)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Esoda_Eksoda.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Esoda_Eksoda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Αναφορές] Έσοδα - Έξοδα"
        CType(Me.GV_Mhnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_DT_Hm_Ews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Split_All.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split_All.Panel1.ResumeLayout(False)
        CType(Me.Split_All.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split_All.Panel2.ResumeLayout(False)
        CType(Me.Split_All, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split_All.ResumeLayout(False)
        CType(Me.Chart_Eth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DT_Hm_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Hm_Apo As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DT_Hm_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Hm_Ews As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Split_All As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Chart_Eth As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Chk_Chart As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Combo_Chk_Edit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents GV_Mhnes As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView

End Class
