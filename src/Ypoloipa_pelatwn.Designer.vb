Partial Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim unboundSourceProperty1 As DevExpress.Data.UnboundSourceProperty = New DevExpress.Data.UnboundSourceProperty()
        Dim unboundSourceProperty2 As DevExpress.Data.UnboundSourceProperty = New DevExpress.Data.UnboundSourceProperty()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ypoloipa_pelatwn))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim AlertButton1 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton2 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.UnboundSource1 = New DevExpress.Data.UnboundSource(Me.components)
        Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Restore_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.RDG_Typos_Analyshs = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Spin_Month_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BTN_Mass_Send_Selected = New DevExpress.XtraBars.BarButtonItem()
        Me.Radio_Email_Enable_All = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Radio_SMS_Enable_All = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup3 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Spin_Num1_Dummy = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num2_Dummy = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num4_Dummy2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.Spin_Num3_Dummy = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num4_Dummy1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Num3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup5 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.CHK_Mhdeniko_ypoloipo = New DevExpress.XtraBars.BarCheckItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.Spin_Ypol_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Spin_Ypol_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.CHK_Mh_Energoi_Pelates = New DevExpress.XtraBars.BarCheckItem()
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonMiniToolbar1 = New DevExpress.XtraBars.Ribbon.RibbonMiniToolbar(Me.components)
        Me.Rib_Page_Search = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Εξαγγ = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Rib_Page_Apostoles = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemToggleSwitch1 = New DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch()
        Me.RepositoryItemRadioGroup4 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemMemoExEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.AlertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnboundSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemToggleSwitch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.Grid_List.Size = New System.Drawing.Size(1498, 476)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'UnboundSource1
        '
        unboundSourceProperty1.DisplayName = "nr01"
        unboundSourceProperty1.Name = "nr01"
        unboundSourceProperty1.PropertyType = GetType(Long)
        unboundSourceProperty2.DisplayName = "test"
        unboundSourceProperty2.Name = "test"
        unboundSourceProperty2.PropertyType = GetType(Boolean)
        Me.UnboundSource1.Properties.Add(unboundSourceProperty1)
        Me.UnboundSource1.Properties.Add(unboundSourceProperty2)
        '
        'SqlDataSource1
        '
        Me.SqlDataSource1.Name = "SqlDataSource1"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Restore_Layout, Me.RDG_Typos_Analyshs, Me.Spin_Month_Apo, Me.BTN_Mass_Send_Selected, Me.Radio_Email_Enable_All, Me.Radio_SMS_Enable_All, Me.Spin_Num1_Dummy, Me.Spin_Num2_Dummy, Me.Spin_Num4_Dummy2, Me.Spin_Num1, Me.Spin_Num2, Me.BarStaticItem5, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem8, Me.Spin_Num3_Dummy, Me.Spin_Num4_Dummy1, Me.Spin_Num3, Me.BarStaticItem10, Me.BarStaticItem11, Me.BTN_Refresh, Me.Chk_Show_Find, Me.Find_Type, Me.Chk_Show_Row_Filters, Me.BTN_Export_XLSX, Me.CHK_Mhdeniko_ypoloipo, Me.BarStaticItem3, Me.Spin_Ypol_Apo, Me.Spin_Ypol_Ews, Me.CHK_Mh_Energoi_Pelates, Me.BarStaticItem12, Me.BarStaticItem13, Me.BTN_Export_PDF, Me.BTN_Export_DOCX})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 74
        Me.RibbonControl1.MiniToolbars.Add(Me.RibbonMiniToolbar1)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Rib_Page_Search, Me.Εξαγγ, Me.Rib_Page_Apostoles})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Restore_Layout, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemSpinEdit2, Me.RepositoryItemSpinEdit3, Me.RepositoryItemSpinEdit4, Me.RepositoryItemSpinEdit5, Me.RepositoryItemRadioGroup1, Me.RepositoryItemSpinEdit6, Me.RepositoryItemToggleSwitch1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemRadioGroup3, Me.RepositoryItemSpinEdit7, Me.RepositoryItemSpinEdit8, Me.RepositoryItemSpinEdit9, Me.RepositoryItemSpinEdit10, Me.RepositoryItemSpinEdit11, Me.RepositoryItemRadioGroup4, Me.RepositoryItemMemoExEdit1, Me.RepositoryItemMemoEdit1, Me.RepositoryItemRadioGroup5})
        Me.RibbonControl1.Size = New System.Drawing.Size(1498, 153)
        '
        'BTN_Restore_Layout
        '
        Me.BTN_Restore_Layout.Caption = "Επαναφορά Layout"
        Me.BTN_Restore_Layout.Id = 41
        Me.BTN_Restore_Layout.ImageOptions.Image = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Restore_Layout.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Restore_Layout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Restore_Layout.Name = "BTN_Restore_Layout"
        '
        'ToolTipItem1
        '
        ToolTipTitleItem1.ImageOptions.Image = My.Resources.Resources.info_16x16
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BTN_Restore_Layout.SuperTip = SuperToolTip1
        '
        'RDG_Typos_Analyshs
        '
        Me.RDG_Typos_Analyshs.Edit = Me.RepositoryItemRadioGroup1
        Me.RDG_Typos_Analyshs.EditValue = "Αναλυτική"
        Me.RDG_Typos_Analyshs.EditWidth = 130
        Me.RDG_Typos_Analyshs.Id = 42
        Me.RDG_Typos_Analyshs.Name = "RDG_Typos_Analyshs"
        Me.RDG_Typos_Analyshs.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Αναλυτική", "Αναλυτική Καρτέλα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Συνοπτική", "Συνοπτική Καρτέλα")})
        Me.RepositoryItemRadioGroup1.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'Spin_Month_Apo
        '
        Me.Spin_Month_Apo.Edit = Me.RepositoryItemSpinEdit6
        Me.Spin_Month_Apo.EditValue = 4
        Me.Spin_Month_Apo.EditWidth = 110
        Me.Spin_Month_Apo.Id = 43
        Me.Spin_Month_Apo.Name = "Spin_Month_Apo"
        '
        'RepositoryItemSpinEdit6
        '
        Me.RepositoryItemSpinEdit6.AutoHeight = False
        Me.RepositoryItemSpinEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit6.MaskSettings.Set("mask", "f0")
        Me.RepositoryItemSpinEdit6.MaxValue = New Decimal(New Integer() {24, 0, 0, 0})
        Me.RepositoryItemSpinEdit6.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEdit6.Name = "RepositoryItemSpinEdit6"
        '
        'BTN_Mass_Send_Selected
        '
        Me.BTN_Mass_Send_Selected.Caption = "Μαζική Αποστολή"
        Me.BTN_Mass_Send_Selected.Id = 45
        Me.BTN_Mass_Send_Selected.ImageOptions.Image = CType(resources.GetObject("BTN_Mass_Send_Selected.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Mass_Send_Selected.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Mass_Send_Selected.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Mass_Send_Selected.Name = "BTN_Mass_Send_Selected"
        '
        'Radio_Email_Enable_All
        '
        Me.Radio_Email_Enable_All.CaptionToEditorIndent = 0
        Me.Radio_Email_Enable_All.Edit = Me.RepositoryItemRadioGroup2
        Me.Radio_Email_Enable_All.EditValue = "Nothing"
        Me.Radio_Email_Enable_All.EditWidth = 125
        Me.Radio_Email_Enable_All.Id = 48
        Me.Radio_Email_Enable_All.ImageOptions.Image = CType(resources.GetObject("Radio_Email_Enable_All.ImageOptions.Image"), System.Drawing.Image)
        Me.Radio_Email_Enable_All.ImageOptions.LargeImage = CType(resources.GetObject("Radio_Email_Enable_All.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Radio_Email_Enable_All.Name = "Radio_Email_Enable_All"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("T", "Όλα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("F", "Κανένα")})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'Radio_SMS_Enable_All
        '
        Me.Radio_SMS_Enable_All.CaptionAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Radio_SMS_Enable_All.Edit = Me.RepositoryItemRadioGroup3
        Me.Radio_SMS_Enable_All.EditValue = "Nothing"
        Me.Radio_SMS_Enable_All.EditWidth = 125
        Me.Radio_SMS_Enable_All.Id = 49
        Me.Radio_SMS_Enable_All.ImageOptions.Image = CType(resources.GetObject("Radio_SMS_Enable_All.ImageOptions.Image"), System.Drawing.Image)
        Me.Radio_SMS_Enable_All.ImageOptions.LargeImage = CType(resources.GetObject("Radio_SMS_Enable_All.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Radio_SMS_Enable_All.Name = "Radio_SMS_Enable_All"
        '
        'RepositoryItemRadioGroup3
        '
        Me.RepositoryItemRadioGroup3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemRadioGroup3.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("T", "Όλα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("F", "Κανένα")})
        Me.RepositoryItemRadioGroup3.Name = "RepositoryItemRadioGroup3"
        '
        'Spin_Num1_Dummy
        '
        Me.Spin_Num1_Dummy.Edit = Me.RepositoryItemSpinEdit7
        Me.Spin_Num1_Dummy.EditValue = 1
        Me.Spin_Num1_Dummy.EditWidth = 50
        Me.Spin_Num1_Dummy.Enabled = False
        Me.Spin_Num1_Dummy.Id = 50
        Me.Spin_Num1_Dummy.Name = "Spin_Num1_Dummy"
        '
        'RepositoryItemSpinEdit7
        '
        Me.RepositoryItemSpinEdit7.AutoHeight = False
        Me.RepositoryItemSpinEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit7.Name = "RepositoryItemSpinEdit7"
        '
        'Spin_Num2_Dummy
        '
        Me.Spin_Num2_Dummy.Edit = Me.RepositoryItemSpinEdit8
        Me.Spin_Num2_Dummy.EditValue = 31
        Me.Spin_Num2_Dummy.EditWidth = 50
        Me.Spin_Num2_Dummy.Enabled = False
        Me.Spin_Num2_Dummy.Id = 51
        Me.Spin_Num2_Dummy.Name = "Spin_Num2_Dummy"
        '
        'RepositoryItemSpinEdit8
        '
        Me.RepositoryItemSpinEdit8.AutoHeight = False
        Me.RepositoryItemSpinEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit8.Name = "RepositoryItemSpinEdit8"
        '
        'Spin_Num4_Dummy2
        '
        Me.Spin_Num4_Dummy2.Caption = "-  "
        Me.Spin_Num4_Dummy2.Edit = Me.RepositoryItemSpinEdit9
        Me.Spin_Num4_Dummy2.EditValue = "~"
        Me.Spin_Num4_Dummy2.EditWidth = 45
        Me.Spin_Num4_Dummy2.Enabled = False
        Me.Spin_Num4_Dummy2.Id = 52
        Me.Spin_Num4_Dummy2.Name = "Spin_Num4_Dummy2"
        '
        'RepositoryItemSpinEdit9
        '
        Me.RepositoryItemSpinEdit9.AutoHeight = False
        Me.RepositoryItemSpinEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit9.Name = "RepositoryItemSpinEdit9"
        '
        'Spin_Num1
        '
        Me.Spin_Num1.Caption = "-  "
        Me.Spin_Num1.Edit = Me.RepositoryItemSpinEdit1
        Me.Spin_Num1.EditValue = 30
        Me.Spin_Num1.EditWidth = 45
        Me.Spin_Num1.Id = 1
        Me.Spin_Num1.Name = "Spin_Num1"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit1.MaskSettings.Set("mask", "f0")
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'Spin_Num2
        '
        Me.Spin_Num2.Caption = "-  "
        Me.Spin_Num2.Edit = Me.RepositoryItemSpinEdit2
        Me.Spin_Num2.EditValue = 60
        Me.Spin_Num2.EditWidth = 45
        Me.Spin_Num2.Id = 2
        Me.Spin_Num2.Name = "Spin_Num2"
        '
        'RepositoryItemSpinEdit2
        '
        Me.RepositoryItemSpinEdit2.AutoHeight = False
        Me.RepositoryItemSpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit2.MaskSettings.Set("mask", "d")
        Me.RepositoryItemSpinEdit2.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.RepositoryItemSpinEdit2.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.RepositoryItemSpinEdit2.Name = "RepositoryItemSpinEdit2"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Περίοδος 2 (Ημέρες):"
        Me.BarStaticItem5.Id = 54
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "Περίοδος 1 (Ημέρες):"
        Me.BarStaticItem6.Id = 55
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "   Περίοδος 3 (Ημέρες):"
        Me.BarStaticItem7.Id = 56
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "   Περίοδος 4 (Ημέρες):"
        Me.BarStaticItem8.Id = 57
        Me.BarStaticItem8.Name = "BarStaticItem8"
        '
        'Spin_Num3_Dummy
        '
        Me.Spin_Num3_Dummy.Edit = Me.RepositoryItemSpinEdit10
        Me.Spin_Num3_Dummy.EditValue = 61
        Me.Spin_Num3_Dummy.EditWidth = 45
        Me.Spin_Num3_Dummy.Enabled = False
        Me.Spin_Num3_Dummy.Id = 59
        Me.Spin_Num3_Dummy.Name = "Spin_Num3_Dummy"
        '
        'RepositoryItemSpinEdit10
        '
        Me.RepositoryItemSpinEdit10.AutoHeight = False
        Me.RepositoryItemSpinEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit10.Name = "RepositoryItemSpinEdit10"
        '
        'Spin_Num4_Dummy1
        '
        Me.Spin_Num4_Dummy1.Edit = Me.RepositoryItemSpinEdit11
        Me.Spin_Num4_Dummy1.EditValue = 91
        Me.Spin_Num4_Dummy1.EditWidth = 45
        Me.Spin_Num4_Dummy1.Enabled = False
        Me.Spin_Num4_Dummy1.Id = 60
        Me.Spin_Num4_Dummy1.Name = "Spin_Num4_Dummy1"
        '
        'RepositoryItemSpinEdit11
        '
        Me.RepositoryItemSpinEdit11.AutoHeight = False
        Me.RepositoryItemSpinEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit11.Name = "RepositoryItemSpinEdit11"
        '
        'Spin_Num3
        '
        Me.Spin_Num3.Caption = "-  "
        Me.Spin_Num3.Edit = Me.RepositoryItemSpinEdit3
        Me.Spin_Num3.EditValue = 90
        Me.Spin_Num3.EditWidth = 45
        Me.Spin_Num3.Id = 3
        Me.Spin_Num3.Name = "Spin_Num3"
        '
        'RepositoryItemSpinEdit3
        '
        Me.RepositoryItemSpinEdit3.AutoHeight = False
        Me.RepositoryItemSpinEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit3.MaskSettings.Set("mask", "f0")
        Me.RepositoryItemSpinEdit3.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.RepositoryItemSpinEdit3.MinValue = New Decimal(New Integer() {62, 0, 0, 0})
        Me.RepositoryItemSpinEdit3.Name = "RepositoryItemSpinEdit3"
        '
        'BarStaticItem10
        '
        Me.BarStaticItem10.Id = 61
        Me.BarStaticItem10.Name = "BarStaticItem10"
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Id = 62
        Me.BarStaticItem11.Name = "BarStaticItem11"
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 11
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.Name = "BTN_Refresh"
        '
        'ToolTipTitleItem2
        '
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        '
        'ToolTipItem2
        '
        ToolTipItem2.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) &
    Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτελέσμ" &
    "ατα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης " &
    "που έχετε ορίσει.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem2)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip3.Items.Add(ToolTipItem2)
        Me.BTN_Refresh.SuperTip = SuperToolTip3
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 66
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup5
        Me.Find_Type.EditHeight = 50
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 67
        Me.Find_Type.Name = "Find_Type"
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup5
        '
        Me.RepositoryItemRadioGroup5.Columns = 1
        Me.RepositoryItemRadioGroup5.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.RepositoryItemRadioGroup5.Name = "RepositoryItemRadioGroup5"
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Enabled = False
        Me.Chk_Show_Row_Filters.Id = 68
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή XLSX"
        Me.BTN_Export_XLSX.Id = 69
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        '
        'CHK_Mhdeniko_ypoloipo
        '
        Me.CHK_Mhdeniko_ypoloipo.Caption = " Μηδενικά Υπόλοιπα"
        Me.CHK_Mhdeniko_ypoloipo.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Mhdeniko_ypoloipo.Id = 6
        Me.CHK_Mhdeniko_ypoloipo.ImageOptions.Image = CType(resources.GetObject("CHK_Mhdeniko_ypoloipo.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Mhdeniko_ypoloipo.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Mhdeniko_ypoloipo.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Mhdeniko_ypoloipo.Name = "CHK_Mhdeniko_ypoloipo"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Υπόλοιπο Έως:"
        Me.BarStaticItem3.Id = 10
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Spin_Ypol_Apo
        '
        Me.Spin_Ypol_Apo.Edit = Me.RepositoryItemSpinEdit4
        Me.Spin_Ypol_Apo.EditValue = -9999999
        Me.Spin_Ypol_Apo.EditWidth = 110
        Me.Spin_Ypol_Apo.Id = 4
        Me.Spin_Ypol_Apo.Name = "Spin_Ypol_Apo"
        '
        'RepositoryItemSpinEdit4
        '
        Me.RepositoryItemSpinEdit4.AutoHeight = False
        Me.RepositoryItemSpinEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit4.MaskSettings.Set("mask", "c")
        Me.RepositoryItemSpinEdit4.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.RepositoryItemSpinEdit4.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.RepositoryItemSpinEdit4.Name = "RepositoryItemSpinEdit4"
        Me.RepositoryItemSpinEdit4.UseMaskAsDisplayFormat = True
        '
        'Spin_Ypol_Ews
        '
        Me.Spin_Ypol_Ews.Edit = Me.RepositoryItemSpinEdit5
        Me.Spin_Ypol_Ews.EditValue = 9999999
        Me.Spin_Ypol_Ews.EditWidth = 110
        Me.Spin_Ypol_Ews.Id = 5
        Me.Spin_Ypol_Ews.Name = "Spin_Ypol_Ews"
        '
        'RepositoryItemSpinEdit5
        '
        Me.RepositoryItemSpinEdit5.AutoHeight = False
        Me.RepositoryItemSpinEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemSpinEdit5.MaskSettings.Set("mask", "c")
        Me.RepositoryItemSpinEdit5.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.RepositoryItemSpinEdit5.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.RepositoryItemSpinEdit5.Name = "RepositoryItemSpinEdit5"
        Me.RepositoryItemSpinEdit5.UseMaskAsDisplayFormat = True
        '
        'CHK_Mh_Energoi_Pelates
        '
        Me.CHK_Mh_Energoi_Pelates.BindableChecked = True
        Me.CHK_Mh_Energoi_Pelates.Caption = "Ανεργοί Πελάτες"
        Me.CHK_Mh_Energoi_Pelates.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Mh_Energoi_Pelates.Checked = True
        Me.CHK_Mh_Energoi_Pelates.Id = 7
        Me.CHK_Mh_Energoi_Pelates.ImageOptions.Image = CType(resources.GetObject("CHK_Mh_Energoi_Pelates.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Mh_Energoi_Pelates.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Mh_Energoi_Pelates.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Mh_Energoi_Pelates.Name = "CHK_Mh_Energoi_Pelates"
        '
        'BarStaticItem12
        '
        Me.BarStaticItem12.Caption = "Υπόλοιπο Από:"
        Me.BarStaticItem12.Id = 70
        Me.BarStaticItem12.ImageOptions.Image = CType(resources.GetObject("BarStaticItem12.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem12.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem12.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem12.Name = "BarStaticItem12"
        Me.BarStaticItem12.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem13
        '
        Me.BarStaticItem13.Caption = "Διάστημα (Μήνες):"
        Me.BarStaticItem13.Id = 71
        Me.BarStaticItem13.ImageOptions.Image = CType(resources.GetObject("BarStaticItem13.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem13.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem13.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem13.Name = "BarStaticItem13"
        Me.BarStaticItem13.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 72
        Me.BTN_Export_PDF.ImageOptions.Image = My.Resources.Resources.exporttopdf_16x16
        Me.BTN_Export_PDF.ImageOptions.LargeImage = My.Resources.Resources.exporttopdf_32x32
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 73
        Me.BTN_Export_DOCX.ImageOptions.Image = My.Resources.Resources.exporttodocx_16x16
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = My.Resources.Resources.exporttodocx_32x32
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        '
        'RibbonMiniToolbar1
        '
        Me.RibbonMiniToolbar1.ParentControl = Me
        '
        'Rib_Page_Search
        '
        Me.Rib_Page_Search.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup12, Me.RibbonPageGroup3})
        Me.Rib_Page_Search.Name = "Rib_Page_Search"
        Me.Rib_Page_Search.Text = "Αναζήτηση  Δεδομένων"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num1_Dummy)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num2_Dummy)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num3_Dummy)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num4_Dummy1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num3)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Spin_Num4_Dummy2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem10)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem11)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CHK_Mhdeniko_ypoloipo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CHK_Mh_Energoi_Pelates)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup1.Text = "Περίοδοι Ανάλυσης"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem12)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem13)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.Spin_Ypol_Apo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.Spin_Ypol_Ews)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.Spin_Month_Apo)
        Me.RibbonPageGroup2.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.AllowTextClipping = False
        Me.RibbonPageGroup12.ItemLinks.Add(Me.RDG_Typos_Analyshs)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        Me.RibbonPageGroup12.Text = "Ανάλυση Δεδομένων"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Επιλογές Φίλτρων"
        '
        'Εξαγγ
        '
        Me.Εξαγγ.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup9})
        Me.Εξαγγ.Name = "Εξαγγ"
        Me.Εξαγγ.Text = "Εξαγωγή Δεδομένων"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        '
        'Rib_Page_Apostoles
        '
        Me.Rib_Page_Apostoles.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup15, Me.RibbonPageGroup14})
        Me.Rib_Page_Apostoles.ImageOptions.Image = CType(resources.GetObject("Rib_Page_Apostoles.ImageOptions.Image"), System.Drawing.Image)
        Me.Rib_Page_Apostoles.Name = "Rib_Page_Apostoles"
        Me.Rib_Page_Apostoles.Text = "Επιλογές Αποστολής"
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.Text = "Τύπος Ενημέρωσης"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.Radio_Email_Enable_All)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.Radio_SMS_Enable_All)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BTN_Mass_Send_Selected)
        Me.RibbonPageGroup14.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup14.Text = "Μαζική Επιλογή"
        '
        'RepositoryItemToggleSwitch1
        '
        Me.RepositoryItemToggleSwitch1.AutoHeight = False
        Me.RepositoryItemToggleSwitch1.Name = "RepositoryItemToggleSwitch1"
        Me.RepositoryItemToggleSwitch1.OffText = "Off"
        Me.RepositoryItemToggleSwitch1.OnText = "On"
        '
        'RepositoryItemRadioGroup4
        '
        Me.RepositoryItemRadioGroup4.Columns = 1
        Me.RepositoryItemRadioGroup4.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("T", "Υπόλοιπο"), New DevExpress.XtraEditors.Controls.RadioGroupItem("F", "Υπέρβαση")})
        Me.RepositoryItemRadioGroup4.Name = "RepositoryItemRadioGroup4"
        '
        'RepositoryItemMemoExEdit1
        '
        Me.RepositoryItemMemoExEdit1.AutoHeight = False
        Me.RepositoryItemMemoExEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMemoExEdit1.Name = "RepositoryItemMemoExEdit1"
        Me.RepositoryItemMemoExEdit1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RepositoryItemMemoEdit1.LinesCount = 10
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "BarStaticItem1"
        Me.BarStaticItem1.Id = 8
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.CaptionToEditorIndent = 0
        Me.BarEditItem2.Edit = Me.RepositoryItemRadioGroup2
        Me.BarEditItem2.EditValue = "Nothing"
        Me.BarEditItem2.EditWidth = 125
        Me.BarEditItem2.Id = 48
        Me.BarEditItem2.ImageOptions.Image = CType(resources.GetObject("BarEditItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarEditItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarEditItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'AlertControl1
        '
        Me.AlertControl1.AllowHotTrack = False
        Me.AlertControl1.AppearanceCaption.BackColor = System.Drawing.Color.Blue
        Me.AlertControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.AlertControl1.AppearanceCaption.Options.UseBackColor = True
        Me.AlertControl1.AppearanceCaption.Options.UseFont = True
        Me.AlertControl1.AppearanceHotTrackedText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.AlertControl1.AppearanceHotTrackedText.ForeColor = System.Drawing.Color.Red
        Me.AlertControl1.AppearanceHotTrackedText.Options.UseFont = True
        Me.AlertControl1.AppearanceHotTrackedText.Options.UseForeColor = True
        Me.AlertControl1.AppearanceText.BackColor = System.Drawing.Color.Yellow
        Me.AlertControl1.AppearanceText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.AlertControl1.AppearanceText.Options.UseBackColor = True
        Me.AlertControl1.AppearanceText.Options.UseFont = True
        Me.AlertControl1.AutoFormDelay = 10000
        Me.AlertControl1.AutoHeight = True
        AlertButton1.Hint = "123"
        AlertButton1.Name = "ok"
        AlertButton1.Style = DevExpress.XtraBars.Alerter.AlertButtonStyle.CheckButton
        AlertButton2.Hint = "222"
        AlertButton2.Name = "test"
        Me.AlertControl1.Buttons.Add(AlertButton1)
        Me.AlertControl1.Buttons.Add(AlertButton2)
        Me.AlertControl1.FormDisplaySpeed = DevExpress.XtraBars.Alerter.AlertFormDisplaySpeed.Fast
        '
        'ProgressPanel1
        '
        Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.LightCyan
        Me.ProgressPanel1.Appearance.Options.UseBackColor = True
        Me.ProgressPanel1.BarAnimationMotionType = DevExpress.Utils.Animation.MotionType.WithAcceleration
        Me.ProgressPanel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ProgressPanel1.Caption = "Πρόοδος Εργασιών"
        Me.ProgressPanel1.Description = "Μαζική Αποστολή (Email & SMS)"
        Me.ProgressPanel1.Location = New System.Drawing.Point(493, 231)
        Me.ProgressPanel1.Name = "ProgressPanel1"
        Me.ProgressPanel1.Size = New System.Drawing.Size(640, 70)
        Me.ProgressPanel1.TabIndex = 1
        Me.ProgressPanel1.Text = "Πρόοδος Εργασιών"
        Me.ProgressPanel1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ProgressPanel1.Visible = False
        Me.ProgressPanel1.WaitAnimationType = DevExpress.Utils.Animation.WaitingAnimatorType.Bar
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(748, 249)
        Me.ProgressBarControl1.MenuManager = Me.RibbonControl1
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.Appearance.BackColor = System.Drawing.Color.LightCyan
        Me.ProgressBarControl1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ProgressBarControl1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Size = New System.Drawing.Size(368, 35)
        Me.ProgressBarControl1.TabIndex = 4
        Me.ProgressBarControl1.Visible = False
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Υπόλοιπο Από:"
        Me.BarStaticItem2.Id = 9
        Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 153)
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
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1498, 476)
        Me.SplitContainerControl1.TabIndex = 6
        '
        'Ypoloipa_pelatwn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1498, 629)
        Me.Controls.Add(Me.ProgressPanel1)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Ypoloipa_pelatwn.IconOptions.Image"), System.Drawing.Image)
        Me.MinimumSize = New System.Drawing.Size(1414, 661)
        Me.Name = "Ypoloipa_pelatwn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ενηλικίωση Υπολοίπων Πελατών"
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnboundSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemToggleSwitch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
