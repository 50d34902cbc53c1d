<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_SMS_Result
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
       Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_SMS_Result))
       Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
       Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
       Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
       Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
       Me.Grid_Results_Email = New DevExpress.XtraGrid.GridControl()
       Me.GV_Results_Email = New DevExpress.XtraGrid.Views.Grid.GridView()
       Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
       Me.Combo_Date_Ews = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
       Me.Combo_Epwnymia = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
       Me.BTN_Refresh_Grid = New DevExpress.XtraBars.BarButtonItem()
       Me.Combo_Date_Apo = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
       Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
       Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
       Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
       Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
       Me.Τ = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
       Me.Combo_Xrhsths = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
       Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
       Me.BTN_Undo_Synallassomenos = New DevExpress.XtraBars.BarButtonItem()
       Me.BTN_Undo_Xrhsths = New DevExpress.XtraBars.BarButtonItem()
       Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
       Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
       Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
       Me.BTN_Set_Today = New DevExpress.XtraBars.BarButtonItem()
       Me.Combo_Synallassomenos_Type = New DevExpress.XtraBars.BarEditItem()
       Me.RepositoryItem_Combo_Synallassomenos_Type = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
       Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
       Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
       Me.BTN_Layout_Restore = New DevExpress.XtraBars.BarButtonItem()
       Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
       Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
       Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
       Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
       Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
       Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
       Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
       Me.RepositoryItem_DELETE_ME = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
       Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
       Me.Combo_Date_ERROR = New DevExpress.XtraBars.BarEditItem()
       Me.Grid_Results_SMS = New DevExpress.XtraGrid.GridControl()
       Me.GV_Results_SMS = New DevExpress.XtraGrid.Views.Grid.GridView()
       Me.Group_SMS = New DevExpress.XtraEditors.GroupControl()
       Me.Group_Email = New DevExpress.XtraEditors.GroupControl()
       Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
       CType(Me.Grid_Results_Email, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.GV_Results_Email, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemLookUpEdit_Combo_Epwnymia, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemLookUpEdit_Combo_Xrhsths, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItem_Combo_Synallassomenos_Type, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItem_DELETE_ME, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.Grid_Results_SMS, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.GV_Results_SMS, System.ComponentModel.ISupportInitialize).BeginInit()
       CType(Me.Group_SMS, System.ComponentModel.ISupportInitialize).BeginInit()
       Me.Group_SMS.SuspendLayout()
       CType(Me.Group_Email, System.ComponentModel.ISupportInitialize).BeginInit()
       Me.Group_Email.SuspendLayout()
       Me.SuspendLayout()
       '
       'Grid_Results_Email
       '
       Me.Grid_Results_Email.Location = New System.Drawing.Point(4, 25)
       Me.Grid_Results_Email.MainView = Me.GV_Results_Email
       Me.Grid_Results_Email.Name = "Grid_Results_Email"
       Me.Grid_Results_Email.Size = New System.Drawing.Size(1203, 174)
       Me.Grid_Results_Email.TabIndex = 2
       Me.Grid_Results_Email.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Results_Email})
       '
       'GV_Results_Email
       '
       Me.GV_Results_Email.GridControl = Me.Grid_Results_Email
       Me.GV_Results_Email.Name = "GV_Results_Email"
       Me.GV_Results_Email.OptionsBehavior.AutoPopulateColumns = False
       Me.GV_Results_Email.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
       '
       'RibbonControl1
       '
       '
       '
       '
       Me.RibbonControl1.ExpandCollapseItem.Id = 0
       Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.RibbonControl1.SearchEditItem, Me.Combo_Date_Ews, Me.Combo_Epwnymia, Me.BTN_Refresh_Grid, Me.Combo_Date_Apo, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem3, Me.Chk_Show_Find, Me.Τ, Me.Combo_Xrhsths, Me.BarStaticItem4, Me.BTN_Undo_Synallassomenos, Me.BTN_Undo_Xrhsths, Me.BarStaticItem5, Me.BarStaticItem6, Me.Chk_Show_Row_Filters, Me.BTN_Set_Today, Me.Combo_Synallassomenos_Type, Me.BarStaticItem7, Me.BarButtonItem1, Me.BTN_Layout_Restore})
       Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
       Me.RibbonControl1.MaxItemId = 29
       Me.RibbonControl1.Name = "RibbonControl1"
       Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
       Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemLookUpEdit_Combo_Epwnymia, Me.RepositoryItemDateEdit3, Me.RepositoryItemRadioGroup1, Me.RepositoryItemLookUpEdit_Combo_Xrhsths, Me.RepositoryItem_DELETE_ME, Me.RepositoryItemComboBox1, Me.RepositoryItem_Combo_Synallassomenos_Type})
       Me.RibbonControl1.Size = New System.Drawing.Size(1213, 150)
       '
       'Combo_Date_Ews
       '
       Me.Combo_Date_Ews.Edit = Me.RepositoryItemDateEdit2
       Me.Combo_Date_Ews.EditWidth = 100
       Me.Combo_Date_Ews.Id = 2
       Me.Combo_Date_Ews.Name = "Combo_Date_Ews"
       '
       'RepositoryItemDateEdit2
       '
       Me.RepositoryItemDateEdit2.AutoHeight = False
       Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit2.DisplayFormat.FormatString = "dd/MM/yyyy"
       Me.RepositoryItemDateEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
       Me.RepositoryItemDateEdit2.MaskSettings.Set("mask", "dd/MM/yyyy")
       Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
       '
       'Combo_Epwnymia
       '
       Me.Combo_Epwnymia.Edit = Me.RepositoryItemLookUpEdit_Combo_Epwnymia
       Me.Combo_Epwnymia.EditValue = ""
       Me.Combo_Epwnymia.EditWidth = 240
       Me.Combo_Epwnymia.Id = 3
       Me.Combo_Epwnymia.Name = "Combo_Epwnymia"
       '
       'RepositoryItemLookUpEdit_Combo_Epwnymia
       '
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.AutoHeight = False
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.DropDownRows = 10
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.Name = "RepositoryItemLookUpEdit_Combo_Epwnymia"
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
       Me.RepositoryItemLookUpEdit_Combo_Epwnymia.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
       '
       'BTN_Refresh_Grid
       '
       Me.BTN_Refresh_Grid.Caption = "Ανανέωση Λίστας"
       Me.BTN_Refresh_Grid.Id = 4
       Me.BTN_Refresh_Grid.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh_Grid.ImageOptions.Image"), System.Drawing.Image)
       Me.BTN_Refresh_Grid.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh_Grid.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BTN_Refresh_Grid.Name = "BTN_Refresh_Grid"
       '
       'Combo_Date_Apo
       '
       Me.Combo_Date_Apo.Edit = Me.RepositoryItemDateEdit3
       Me.Combo_Date_Apo.EditWidth = 100
       Me.Combo_Date_Apo.Id = 5
       Me.Combo_Date_Apo.Name = "Combo_Date_Apo"
       '
       'RepositoryItemDateEdit3
       '
       Me.RepositoryItemDateEdit3.AutoHeight = False
       Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit3.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit3.DisplayFormat.FormatString = "dd/MM/yyyy"
       Me.RepositoryItemDateEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
       Me.RepositoryItemDateEdit3.MaskSettings.Set("mask", "dd/MM/yyyy")
       Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
       '
       'BarStaticItem1
       '
       Me.BarStaticItem1.Caption = "Ημερομηνία Από:"
       Me.BarStaticItem1.Id = 6
       Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
       Me.BarStaticItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem1.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BarStaticItem1.Name = "BarStaticItem1"
       Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
       '
       'BarStaticItem2
       '
       Me.BarStaticItem2.Caption = "Ημερομηνία Έως:"
       Me.BarStaticItem2.Id = 7
       Me.BarStaticItem2.ImageOptions.Image = CType(resources.GetObject("BarStaticItem2.ImageOptions.Image"), System.Drawing.Image)
       Me.BarStaticItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem2.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BarStaticItem2.Name = "BarStaticItem2"
       Me.BarStaticItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
       '
       'BarStaticItem3
       '
       Me.BarStaticItem3.Caption = "Συναλλασσόμενος:"
       Me.BarStaticItem3.Id = 8
       Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
       Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BarStaticItem3.Name = "BarStaticItem3"
       Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
       '
       'Chk_Show_Find
       '
       Me.Chk_Show_Find.Caption = "Αναζήτηση"
       Me.Chk_Show_Find.Id = 10
       Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
       Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.Chk_Show_Find.Name = "Chk_Show_Find"
       ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
       ToolTipTitleItem1.Text = "Αναζήτηση λεκτικού στην λίστα αποτελεσμάτων"
       SuperToolTip1.Items.Add(ToolTipTitleItem1)
       Me.Chk_Show_Find.SuperTip = SuperToolTip1
       '
       'Τ
       '
       Me.Τ.Caption = "Τύπος Αναζήτησης"
       Me.Τ.Edit = Me.RepositoryItemRadioGroup1
       Me.Τ.EditHeight = 65
       Me.Τ.EditValue = CType(1, Short)
       Me.Τ.EditWidth = 90
       Me.Τ.Id = 11
       Me.Τ.Name = "Τ"
       Me.Τ.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
       Me.Τ.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
       '
       'RepositoryItemRadioGroup1
       '
       Me.RepositoryItemRadioGroup1.Columns = 1
       Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Απομόνωση")})
       Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
       '
       'Combo_Xrhsths
       '
       Me.Combo_Xrhsths.Edit = Me.RepositoryItemLookUpEdit_Combo_Xrhsths
       Me.Combo_Xrhsths.EditValue = ""
       Me.Combo_Xrhsths.EditWidth = 240
       Me.Combo_Xrhsths.Id = 14
       Me.Combo_Xrhsths.Name = "Combo_Xrhsths"
       '
       'RepositoryItemLookUpEdit_Combo_Xrhsths
       '
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.AutoHeight = False
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.DropDownRows = 10
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.Name = "RepositoryItemLookUpEdit_Combo_Xrhsths"
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
       Me.RepositoryItemLookUpEdit_Combo_Xrhsths.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
       '
       'BarStaticItem4
       '
       Me.BarStaticItem4.Caption = "Χρήστης:"
       Me.BarStaticItem4.Id = 15
       Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
       Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BarStaticItem4.Name = "BarStaticItem4"
       Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
       '
       'BTN_Undo_Synallassomenos
       '
       Me.BTN_Undo_Synallassomenos.Caption = "Ακύρωση Φίλτρου"
       Me.BTN_Undo_Synallassomenos.Id = 16
       Me.BTN_Undo_Synallassomenos.ImageOptions.Image = CType(resources.GetObject("BTN_Undo_Synallassomenos.ImageOptions.Image"), System.Drawing.Image)
       Me.BTN_Undo_Synallassomenos.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Undo_Synallassomenos.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BTN_Undo_Synallassomenos.Name = "BTN_Undo_Synallassomenos"
       Me.BTN_Undo_Synallassomenos.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
       '
       'BTN_Undo_Xrhsths
       '
       Me.BTN_Undo_Xrhsths.Caption = "Ακύρωση Φίλτρου"
       Me.BTN_Undo_Xrhsths.Hint = "kjkjkj"
       Me.BTN_Undo_Xrhsths.Id = 17
       Me.BTN_Undo_Xrhsths.ImageOptions.Image = CType(resources.GetObject("BTN_Undo_Xrhsths.ImageOptions.Image"), System.Drawing.Image)
       Me.BTN_Undo_Xrhsths.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Undo_Xrhsths.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BTN_Undo_Xrhsths.Name = "BTN_Undo_Xrhsths"
       Me.BTN_Undo_Xrhsths.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
       '
       'BarStaticItem5
       '
       Me.BarStaticItem5.Id = 18
       Me.BarStaticItem5.Name = "BarStaticItem5"
       '
       'BarStaticItem6
       '
       Me.BarStaticItem6.Id = 19
       Me.BarStaticItem6.Name = "BarStaticItem6"
       '
       'Chk_Show_Row_Filters
       '
       Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
       Me.Chk_Show_Row_Filters.Id = 21
       Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
       ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
       ToolTipTitleItem2.Text = "Εφαρμογή ειδικών φίλτρων στις στήλες της λίστας αποτελεσμάτων"
       SuperToolTip2.Items.Add(ToolTipTitleItem2)
       Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip2
       '
       'BTN_Set_Today
       '
       Me.BTN_Set_Today.Caption = "Σήμερα"
       Me.BTN_Set_Today.Id = 22
       Me.BTN_Set_Today.ImageOptions.Image = CType(resources.GetObject("BTN_Set_Today.ImageOptions.Image"), System.Drawing.Image)
       Me.BTN_Set_Today.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Set_Today.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BTN_Set_Today.Name = "BTN_Set_Today"
       '
       'Combo_Synallassomenos_Type
       '
       Me.Combo_Synallassomenos_Type.Edit = Me.RepositoryItem_Combo_Synallassomenos_Type
       Me.Combo_Synallassomenos_Type.EditValue = ""
       Me.Combo_Synallassomenos_Type.EditWidth = 240
       Me.Combo_Synallassomenos_Type.Id = 25
       Me.Combo_Synallassomenos_Type.Name = "Combo_Synallassomenos_Type"
       '
       'RepositoryItem_Combo_Synallassomenos_Type
       '
       Me.RepositoryItem_Combo_Synallassomenos_Type.AutoHeight = False
       Me.RepositoryItem_Combo_Synallassomenos_Type.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItem_Combo_Synallassomenos_Type.Name = "RepositoryItem_Combo_Synallassomenos_Type"
       Me.RepositoryItem_Combo_Synallassomenos_Type.NullText = ""
       '
       'BarStaticItem7
       '
       Me.BarStaticItem7.Caption = "Τύπος"
       Me.BarStaticItem7.Id = 26
       Me.BarStaticItem7.ImageOptions.Image = CType(resources.GetObject("BarStaticItem7.ImageOptions.Image"), System.Drawing.Image)
       Me.BarStaticItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem7.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BarStaticItem7.Name = "BarStaticItem7"
       Me.BarStaticItem7.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
       '
       'BarButtonItem1
       '
       Me.BarButtonItem1.Id = 27
       Me.BarButtonItem1.Name = "BarButtonItem1"
       '
       'BTN_Layout_Restore
       '
       Me.BTN_Layout_Restore.Caption = "Επαναφορά Layout"
       Me.BTN_Layout_Restore.Id = 28
       Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
       Me.BTN_Layout_Restore.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.LargeImage"), System.Drawing.Image)
       Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
       '
       'RibbonPage1
       '
       Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup4, Me.RibbonPageGroup1, Me.RibbonPageGroup3, Me.RibbonPageGroup5, Me.RibbonPageGroup2})
       Me.RibbonPage1.Name = "RibbonPage1"
       Me.RibbonPage1.Text = "Επιλογές"
       '
       'RibbonPageGroup4
       '
       Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Refresh_Grid)
       Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
       '
       'RibbonPageGroup1
       '
       Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Set_Today)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem1)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem2)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.Combo_Date_Apo)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.Combo_Date_Ews)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem5)
       Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem6)
       Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
       Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
       Me.RibbonPageGroup1.Text = "Επιλογές Ημερομηνιών"
       '
       'RibbonPageGroup3
       '
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem7)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem3)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BarStaticItem4)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Synallassomenos_Type)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Epwnymia)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.Combo_Xrhsths)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem1)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Undo_Synallassomenos)
       Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Undo_Xrhsths)
       Me.RibbonPageGroup3.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.ThreeRows
       Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
       Me.RibbonPageGroup3.Text = "Επιλογές Αναζήτησης"
       '
       'RibbonPageGroup2
       '
       Me.RibbonPageGroup2.ItemLinks.Add(Me.Chk_Show_Find)
       Me.RibbonPageGroup2.ItemLinks.Add(Me.Τ)
       Me.RibbonPageGroup2.ItemLinks.Add(Me.Chk_Show_Row_Filters)
       Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
       Me.RibbonPageGroup2.Text = "Επιλογές Φίλτρων"
       '
       'RibbonPageGroup5
       '
       Me.RibbonPageGroup5.ItemLinks.Add(Me.BTN_Layout_Restore)
       Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
       '
       'RepositoryItemDateEdit1
       '
       Me.RepositoryItemDateEdit1.AutoHeight = False
       Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
       '
       'RepositoryItem_DELETE_ME
       '
       Me.RepositoryItem_DELETE_ME.AutoHeight = False
       Me.RepositoryItem_DELETE_ME.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItem_DELETE_ME.Name = "RepositoryItem_DELETE_ME"
       '
       'RepositoryItemComboBox1
       '
       Me.RepositoryItemComboBox1.AutoHeight = False
       Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
       Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
       '
       'Combo_Date_ERROR
       '
       Me.Combo_Date_ERROR.Caption = "Ημερομηνία Από:"
       Me.Combo_Date_ERROR.Edit = Me.RepositoryItemDateEdit1
       Me.Combo_Date_ERROR.EditWidth = 240
       Me.Combo_Date_ERROR.Id = 1
       Me.Combo_Date_ERROR.Name = "Combo_Date_ERROR"
       '
       'Grid_Results_SMS
       '
       Me.Grid_Results_SMS.Location = New System.Drawing.Point(4, 25)
       Me.Grid_Results_SMS.MainView = Me.GV_Results_SMS
       Me.Grid_Results_SMS.MenuManager = Me.RibbonControl1
       Me.Grid_Results_SMS.Name = "Grid_Results_SMS"
       Me.Grid_Results_SMS.Size = New System.Drawing.Size(1203, 174)
       Me.Grid_Results_SMS.TabIndex = 3
       Me.Grid_Results_SMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Results_SMS})
       '
       'GV_Results_SMS
       '
       Me.GV_Results_SMS.GridControl = Me.Grid_Results_SMS
       Me.GV_Results_SMS.Name = "GV_Results_SMS"
       Me.GV_Results_SMS.OptionsBehavior.AutoPopulateColumns = False
       Me.GV_Results_SMS.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
       '
       'Group_SMS
       '
       Me.Group_SMS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
       Me.Group_SMS.AppearanceCaption.BorderColor = System.Drawing.Color.RoyalBlue
       Me.Group_SMS.AppearanceCaption.Options.UseBorderColor = True
       Me.Group_SMS.CaptionImageOptions.Image = CType(resources.GetObject("Group_SMS.CaptionImageOptions.Image"), System.Drawing.Image)
       Me.Group_SMS.Controls.Add(Me.Grid_Results_SMS)
       Me.Group_SMS.Location = New System.Drawing.Point(1, 356)
       Me.Group_SMS.Name = "Group_SMS"
       Me.Group_SMS.Size = New System.Drawing.Size(1211, 203)
       Me.Group_SMS.TabIndex = 5
       Me.Group_SMS.Text = "Αποτελέσματα Αποστολής SMS"
       '
       'Group_Email
       '
       Me.Group_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
       Me.Group_Email.AppearanceCaption.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
       Me.Group_Email.AppearanceCaption.Options.UseBorderColor = True
       Me.Group_Email.CaptionImageOptions.Image = CType(resources.GetObject("Group_Email.CaptionImageOptions.Image"), System.Drawing.Image)
       Me.Group_Email.Controls.Add(Me.Grid_Results_Email)
       Me.Group_Email.Location = New System.Drawing.Point(1, 151)
       Me.Group_Email.Name = "Group_Email"
       Me.Group_Email.Size = New System.Drawing.Size(1211, 203)
       Me.Group_Email.TabIndex = 6
       Me.Group_Email.Text = "Αποτελέσματα Αποστολής Emaill "
       '
       'BarEditItem1
       '
       Me.BarEditItem1.Edit = Me.RepositoryItemRadioGroup1
       Me.BarEditItem1.EditHeight = 65
       Me.BarEditItem1.EditValue = CType(1, Short)
       Me.BarEditItem1.EditWidth = 90
       Me.BarEditItem1.Hint = "Τύπος Αναζήτησης"
       Me.BarEditItem1.Id = 11
       Me.BarEditItem1.Name = "BarEditItem1"
       Me.BarEditItem1.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
       Me.BarEditItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
       '
       'Email_SMS_Result
       '
       Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
       Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
       Me.ClientSize = New System.Drawing.Size(1213, 608)
       Me.Controls.Add(Me.Group_Email)
       Me.Controls.Add(Me.Group_SMS)
       Me.Controls.Add(Me.RibbonControl1)
       Me.IconOptions.Image = CType(resources.GetObject("Email_SMS_Result.IconOptions.Image"), System.Drawing.Image)
       Me.Name = "Email_SMS_Result"
       Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
       Me.Text = "Ιστορικό Αποστολών"
       CType(Me.Grid_Results_Email, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.GV_Results_Email, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemLookUpEdit_Combo_Epwnymia, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemLookUpEdit_Combo_Xrhsths, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItem_Combo_Synallassomenos_Type, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItem_DELETE_ME, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.Grid_Results_SMS, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.GV_Results_SMS, System.ComponentModel.ISupportInitialize).EndInit()
       CType(Me.Group_SMS, System.ComponentModel.ISupportInitialize).EndInit()
       Me.Group_SMS.ResumeLayout(False)
       CType(Me.Group_Email, System.ComponentModel.ISupportInitialize).EndInit()
       Me.Group_Email.ResumeLayout(False)
       Me.ResumeLayout(False)
       Me.PerformLayout()

    End Sub
    Friend WithEvents Grid_Results_Email As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_Results_Email As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Combo_Date_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Combo_Epwnymia As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit_Combo_Epwnymia As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BTN_Refresh_Grid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Combo_Date_ERROR As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Combo_Date_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Grid_Results_SMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_Results_SMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Group_SMS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Group_Email As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Τ As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents Combo_Xrhsths As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit_Combo_Xrhsths As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BTN_Undo_Synallassomenos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Undo_Xrhsths As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BTN_Set_Today As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItem_DELETE_ME As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Combo_Synallassomenos_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItem_Combo_Synallassomenos_Type As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
