Partial Class Parastatiko_Apo_Excel_Unitron
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parastatiko_Apo_Excel_Unitron))
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Excel_Open = New DevExpress.XtraBars.BarButtonItem()
        Me.Combo_Fyllo_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Fyllo_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Arxeio_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Arxeio_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.RDG_Sysxetismos = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Sthlh_SN = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Sthlh_SN = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem()
        Me.LUE_Timh_Agoras_PEG = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Timh_Agoras_PEG = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.Combo_Timh_Agoras_XLS = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Timh_Agoras_XLS = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Check_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Layout_Restore = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_To_ERP_File = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem14 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Sthlh_Kwd_Ergostasiou = New DevExpress.XtraBars.BarEditItem()
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Chk_Titloi = New DevExpress.XtraBars.BarCheckItem()
        Me.Exc = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Repository_EDG_Diathesimothta = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Repository_RDG_Katastash = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Excel_Control = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Fyllo_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Arxeio_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Sthlh_SN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Timh_Agoras_PEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Timh_Agoras_XLS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Sthlh_Kwd_Ergostasiou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(67, 66, 67, 66)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Excel_Open, Me.Combo_Fyllo_Excel, Me.BarStaticItem4, Me.BarStaticItem5, Me.Combo_Arxeio_Excel, Me.BarStaticItem6, Me.BarStaticItem7, Me.RDG_Sysxetismos, Me.BarStaticItem8, Me.Combo_Sthlh_SN, Me.BarStaticItem13, Me.LUE_Timh_Agoras_PEG, Me.Combo_Timh_Agoras_XLS, Me.BTN_Export_XLSX, Me.Chk_Show_Find, Me.Find_Type, Me.BTN_Check_Data, Me.BTN_Layout_Restore, Me.BTN_Export_To_ERP_File, Me.BTN_Export_PDF, Me.BTN_Export_DOCX, Me.BarStaticItem14, Me.Combo_Sthlh_Kwd_Ergostasiou, Me.Chk_Titloi})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.RibbonControl1.MaxItemId = 47
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 742
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Exc, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Layout_Restore, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Repository_EDG_Diathesimothta, Me.Repository_RDG_Katastash, Me.REP_Combo_Fyllo_Excel, Me.RepositoryItemRichTextEdit1, Me.REP_Combo_Arxeio_Excel, Me.RepositoryItemRadioGroup1, Me.REP_Combo_Sthlh_SN, Me.REP_Combo_Timh_Agoras_XLS, Me.REP_LUE_Timh_Agoras_PEG, Me.RepositoryItemComboBox1, Me.RepositoryItemRadioGroup2, Me.REP_LUE_Row_Filter, Me.REP_Combo_Sthlh_Kwd_Ergostasiou})
        Me.RibbonControl1.Size = New System.Drawing.Size(2505, 219)
        '
        'BTN_Excel_Open
        '
        Me.BTN_Excel_Open.Caption = "Επιλογή Αρχείου Excel"
        Me.BTN_Excel_Open.Id = 12
        Me.BTN_Excel_Open.ImageOptions.Image = My.Resources.Resources.open2_16x16
        Me.BTN_Excel_Open.ImageOptions.LargeImage = My.Resources.Resources.open2_32x32
        Me.BTN_Excel_Open.Name = "BTN_Excel_Open"
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Επιλογή αρχείου εργασίας"
        ToolTipItem1.Text = "Αναζήτηση του αρχείου Excel με τα είδη προς μετατροπή."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BTN_Excel_Open.SuperTip = SuperToolTip1
        '
        'Combo_Fyllo_Excel
        '
        Me.Combo_Fyllo_Excel.Edit = Me.REP_Combo_Fyllo_Excel
        Me.Combo_Fyllo_Excel.EditWidth = 260
        Me.Combo_Fyllo_Excel.Enabled = False
        Me.Combo_Fyllo_Excel.Id = 13
        Me.Combo_Fyllo_Excel.Name = "Combo_Fyllo_Excel"
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Φύλλο εργασίας"
        ToolTipItem2.Text = "Επιλογή του φύλλου εργασίας (Excel)."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.Combo_Fyllo_Excel.SuperTip = SuperToolTip2
        '
        'REP_Combo_Fyllo_Excel
        '
        Me.REP_Combo_Fyllo_Excel.AutoHeight = False
        Me.REP_Combo_Fyllo_Excel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Fyllo_Excel.Name = "REP_Combo_Fyllo_Excel"
        Me.REP_Combo_Fyllo_Excel.NullText = "Δεν έχετε επιλέξει φύλλο εργασίας..."
        Me.REP_Combo_Fyllo_Excel.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Φύλλο Εργασίας:"
        Me.BarStaticItem4.Id = 14
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Αρχείο Εργασίας:"
        Me.BarStaticItem5.Id = 15
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Arxeio_Excel
        '
        Me.Combo_Arxeio_Excel.Edit = Me.REP_Combo_Arxeio_Excel
        Me.Combo_Arxeio_Excel.EditWidth = 260
        Me.Combo_Arxeio_Excel.Enabled = False
        Me.Combo_Arxeio_Excel.Id = 17
        Me.Combo_Arxeio_Excel.Name = "Combo_Arxeio_Excel"
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Αρχείο εργασίας"
        ToolTipItem3.Text = "Επιλεγμένο αρχείο με τα είδη."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.Combo_Arxeio_Excel.SuperTip = SuperToolTip3
        '
        'REP_Combo_Arxeio_Excel
        '
        Me.REP_Combo_Arxeio_Excel.AutoHeight = False
        Me.REP_Combo_Arxeio_Excel.Name = "REP_Combo_Arxeio_Excel"
        Me.REP_Combo_Arxeio_Excel.NullText = "Δεν έχετε επιλέξει αρχείο εργασίας..."
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Id = 18
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Id = 19
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'RDG_Sysxetismos
        '
        Me.RDG_Sysxetismos.Edit = Me.RepositoryItemRadioGroup1
        Me.RDG_Sysxetismos.EditHeight = 60
        Me.RDG_Sysxetismos.EditValue = "1"
        Me.RDG_Sysxetismos.EditWidth = 95
        Me.RDG_Sysxetismos.Id = 20
        Me.RDG_Sysxetismos.Name = "RDG_Sysxetismos"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Θέση αναζήτησης τιμών ειδών"
        ToolTipItem4.Text = "Ορίζετε την θέση από όπου θα γίνει η αναζήτηση τιμών των ειδών που περιλαμβάνει τ" &
    "ο αρχείο εργασίας."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.RDG_Sysxetismos.SuperTip = SuperToolTip4
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Από Excel"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Από Αποθήκη")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Στήλη Serial Number:"
        Me.BarStaticItem8.Id = 21
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Sthlh_SN
        '
        Me.Combo_Sthlh_SN.Edit = Me.REP_Combo_Sthlh_SN
        Me.Combo_Sthlh_SN.EditWidth = 160
        Me.Combo_Sthlh_SN.Id = 22
        Me.Combo_Sthlh_SN.Name = "Combo_Sthlh_SN"
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Στήλη Serial Number"
        ToolTipItem5.Text = "Επιλογή της στήλης που έχει τις τιμές των Serial Numbers"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.Combo_Sthlh_SN.SuperTip = SuperToolTip5
        '
        'REP_Combo_Sthlh_SN
        '
        Me.REP_Combo_Sthlh_SN.AutoHeight = False
        Me.REP_Combo_Sthlh_SN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Sthlh_SN.Name = "REP_Combo_Sthlh_SN"
        Me.REP_Combo_Sthlh_SN.NullText = "Δεν έχετε επιλέξει στήλη..."
        Me.REP_Combo_Sthlh_SN.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem13
        '
        Me.BarStaticItem13.Caption = "Πεδίο:"
        Me.BarStaticItem13.Id = 27
        Me.BarStaticItem13.ImageOptions.Image = CType(resources.GetObject("BarStaticItem13.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem13.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem13.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem13.Name = "BarStaticItem13"
        Me.BarStaticItem13.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'LUE_Timh_Agoras_PEG
        '
        Me.LUE_Timh_Agoras_PEG.Edit = Me.REP_LUE_Timh_Agoras_PEG
        Me.LUE_Timh_Agoras_PEG.EditWidth = 160
        Me.LUE_Timh_Agoras_PEG.Enabled = False
        Me.LUE_Timh_Agoras_PEG.Id = 28
        Me.LUE_Timh_Agoras_PEG.ImageOptions.Image = CType(resources.GetObject("LUE_Timh_Agoras_PEG.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Timh_Agoras_PEG.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Timh_Agoras_PEG.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Timh_Agoras_PEG.Name = "LUE_Timh_Agoras_PEG"
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Στήλη τιμών (€)"
        ToolTipItem6.Text = "Επιλογή του πεδίου (DataBase) που έχει τις τιμές ειδών."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.LUE_Timh_Agoras_PEG.SuperTip = SuperToolTip6
        '
        'REP_LUE_Timh_Agoras_PEG
        '
        Me.REP_LUE_Timh_Agoras_PEG.AutoHeight = False
        Me.REP_LUE_Timh_Agoras_PEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Timh_Agoras_PEG.Name = "REP_LUE_Timh_Agoras_PEG"
        Me.REP_LUE_Timh_Agoras_PEG.NullText = "Δεν έχετε επιλέξει πεδίο..."
        Me.REP_LUE_Timh_Agoras_PEG.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        '
        'Combo_Timh_Agoras_XLS
        '
        Me.Combo_Timh_Agoras_XLS.Edit = Me.REP_Combo_Timh_Agoras_XLS
        Me.Combo_Timh_Agoras_XLS.EditWidth = 160
        Me.Combo_Timh_Agoras_XLS.Id = 29
        Me.Combo_Timh_Agoras_XLS.ImageOptions.Image = CType(resources.GetObject("Combo_Timh_Agoras_XLS.ImageOptions.Image"), System.Drawing.Image)
        Me.Combo_Timh_Agoras_XLS.ImageOptions.LargeImage = CType(resources.GetObject("Combo_Timh_Agoras_XLS.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Combo_Timh_Agoras_XLS.Name = "Combo_Timh_Agoras_XLS"
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Στήλη τιμών (€)"
        ToolTipItem7.Text = "Επιλογή της στήλης (Excel) που έχει τις τιμές ειδών."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.Combo_Timh_Agoras_XLS.SuperTip = SuperToolTip7
        '
        'REP_Combo_Timh_Agoras_XLS
        '
        Me.REP_Combo_Timh_Agoras_XLS.AutoHeight = False
        Me.REP_Combo_Timh_Agoras_XLS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Timh_Agoras_XLS.Name = "REP_Combo_Timh_Agoras_XLS"
        Me.REP_Combo_Timh_Agoras_XLS.NullText = "Δεν έχετε επιλέξει στήλη..."
        Me.REP_Combo_Timh_Agoras_XLS.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή  XLSX"
        Me.BTN_Export_XLSX.Id = 30
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip8
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 31
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.Chk_Show_Find.SuperTip = SuperToolTip9
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup2
        Me.Find_Type.EditHeight = 50
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 32
        Me.Find_Type.Name = "Find_Type"
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.Find_Type.SuperTip = SuperToolTip10
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Columns = 1
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'BTN_Check_Data
        '
        Me.BTN_Check_Data.Caption = "Αναζήτηση Δεδομένων"
        Me.BTN_Check_Data.Id = 34
        Me.BTN_Check_Data.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Data.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Check_Data.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Check_Data.Name = "BTN_Check_Data"
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Έναρξη αναζήτησης δεδομένων"
        ToolTipItem11.Text = resources.GetString("ToolTipItem11.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.BTN_Check_Data.SuperTip = SuperToolTip11
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Caption = "Επαναφορά Layout"
        Me.BTN_Layout_Restore.Id = 36
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip12
        '
        'BTN_Export_To_ERP_File
        '
        Me.BTN_Export_To_ERP_File.Caption = "Εξαγωγή Αρχείου ERP"
        Me.BTN_Export_To_ERP_File.Id = 38
        Me.BTN_Export_To_ERP_File.ImageOptions.Image = CType(resources.GetObject("BTN_Export_To_ERP_File.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_To_ERP_File.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_To_ERP_File.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_To_ERP_File.Name = "BTN_Export_To_ERP_File"
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Εξαγωγή δεδομένων"
        ToolTipItem13.Text = "Εξάγει τα δεδομένα της λίστας σε αρχείο CSV με συγκεκριμένη γραμμογράφηση για να " &
    "το κάνετε εισαγωγή ως αρχείο ειδών παραστατικού στο ERP."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.BTN_Export_To_ERP_File.SuperTip = SuperToolTip13
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 42
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem14.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip14
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 43
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem15.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip15
        '
        'BarStaticItem14
        '
        Me.BarStaticItem14.Caption = "Στήλη Κωδικού Εργοστασίου:"
        Me.BarStaticItem14.Id = 44
        Me.BarStaticItem14.ImageOptions.Image = CType(resources.GetObject("BarStaticItem14.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem14.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem14.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem14.Name = "BarStaticItem14"
        Me.BarStaticItem14.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Sthlh_Kwd_Ergostasiou
        '
        Me.Combo_Sthlh_Kwd_Ergostasiou.Edit = Me.REP_Combo_Sthlh_Kwd_Ergostasiou
        Me.Combo_Sthlh_Kwd_Ergostasiou.EditWidth = 160
        Me.Combo_Sthlh_Kwd_Ergostasiou.Id = 45
        Me.Combo_Sthlh_Kwd_Ergostasiou.Name = "Combo_Sthlh_Kwd_Ergostasiou"
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Στήλη Αντιστοιχία (Κωδικός Εργοστασίου)"
        ToolTipItem16.Text = "Επιλογή της στήλης που έχει τις τιμές της αντιστοιχίας (Κωδικού Εργοστασίου)."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.Combo_Sthlh_Kwd_Ergostasiou.SuperTip = SuperToolTip16
        '
        'REP_Combo_Sthlh_Kwd_Ergostasiou
        '
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou.AutoHeight = False
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou.Name = "REP_Combo_Sthlh_Kwd_Ergostasiou"
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou.NullText = "Δεν έχετε επιλέξει στήλη..."
        Me.REP_Combo_Sthlh_Kwd_Ergostasiou.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Chk_Titloi
        '
        Me.Chk_Titloi.BindableChecked = True
        Me.Chk_Titloi.Caption = "Η πρώτη στήλη περιέχει τίτλους"
        Me.Chk_Titloi.Checked = True
        Me.Chk_Titloi.Id = 46
        Me.Chk_Titloi.ImageOptions.Image = CType(resources.GetObject("Chk_Titloi.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Titloi.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Titloi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Titloi.Name = "Chk_Titloi"
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Αναζήτηση τιμών"
        ToolTipItem17.Text = "Το επιλέγετε για να ορίσετε ότι η πρώτη η γραμμή του Excel περιλαμβάνει τίτλους κ" &
    "αι όχι δεδομένα ειδών."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.Chk_Titloi.SuperTip = SuperToolTip17
        '
        'Exc
        '
        Me.Exc.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup8, Me.RibbonPageGroup7})
        Me.Exc.Name = "Exc"
        Me.Exc.Text = "Εισαγωγή Ειδών από Excel"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Excel_Open)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Arxeio_Excel)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Fyllo_Excel)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem14)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Sthlh_Kwd_Ergostasiou)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Sthlh_SN)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Chk_Titloi)
        Me.RibbonPageGroup4.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Επιλογές Αναζήτησης από αρχείο Excel"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.RDG_Sysxetismos)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Timh_Agoras_XLS)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.LUE_Timh_Agoras_PEG)
        Me.RibbonPageGroup5.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Ορισμός Πεδίου / Στήλης Τιμής Αγοράς"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTN_Check_Data)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTN_Export_To_ERP_File)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Ενέργειες"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Find_Type)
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
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'Repository_EDG_Diathesimothta
        '
        Me.Repository_EDG_Diathesimothta.Columns = 1
        Me.Repository_EDG_Diathesimothta.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Μη Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_EDG_Diathesimothta.Name = "Repository_EDG_Diathesimothta"
        '
        'Repository_RDG_Katastash
        '
        Me.Repository_RDG_Katastash.Columns = 1
        Me.Repository_RDG_Katastash.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Ενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ανενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_RDG_Katastash.Name = "Repository_RDG_Katastash"
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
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
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 219)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Excel_Control)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(2505, 763)
        Me.SplitContainerControl1.SplitterPosition = 961
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Excel_Control
        '
        Me.Excel_Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Excel_Control.Enabled = False
        Me.Excel_Control.Location = New System.Drawing.Point(0, 0)
        Me.Excel_Control.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Excel_Control.MenuManager = Me.RibbonControl1
        Me.Excel_Control.Name = "Excel_Control"
        Me.Excel_Control.Options.DocumentCapabilities.Undo = DevExpress.XtraSpreadsheet.DocumentCapability.Hidden
        Me.Excel_Control.ReadOnly = True
        Me.Excel_Control.Size = New System.Drawing.Size(961, 763)
        Me.Excel_Control.TabIndex = 0
        Me.Excel_Control.Text = "SpreadsheetControl1"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.MenuManager = Me.RibbonControl1
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1529, 763)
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
        'DefaultToolTipController1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        '
        'Parastatiko_Apo_Excel_Unitron
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2505, 982)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Parastatiko_Apo_Excel_Unitron.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Parastatiko_Apo_Excel_Unitron.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Parastatiko_Apo_Excel_Unitron"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Εισαγωγή Παραστατικού Αγοράς από Excel Unitron"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Fyllo_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Arxeio_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Sthlh_SN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Timh_Agoras_PEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Timh_Agoras_XLS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Sthlh_Kwd_Ergostasiou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
