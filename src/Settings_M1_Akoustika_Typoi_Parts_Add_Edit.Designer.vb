<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_M1_Akoustika_Typoi_Parts_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_M1_Akoustika_Typoi_Parts_Add_Edit))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_2 = New DevExpress.XtraEditors.GroupControl()
        Me.LAB_Info_1 = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Info_2 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Akoustika_STX3 = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_Akoustika_STX2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_COMBO_Ypoomades_Akoustikwn = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GLUE_Akoustika_STX1 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GLUE_Akoustika_STX3 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GLUE_Akoustika_STX2 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CHK_COMBO_Akoustika_STX1_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_COMBO_Akoustika_STX3_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CHK_COMBO_Akoustika_STX2_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_3 = New DevExpress.XtraEditors.GroupControl()
        Me.LAB_Info_3 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Megafwna_STX2 = New DevExpress.XtraEditors.CheckEdit()
        Me.GLUE_Ypoomades_Megafwnwn = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Megafwna_STX1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GLUE_Megafwna_STX1 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CHK_COMBO_Megafwna_STX2_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_COMBO_Megafwna_STX1_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.GLUE_Megafwna_STX2 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Spin_Ekptwsh_Stock = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Ekptwsh_Ergasthrio = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.Group_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_2.SuspendLayout()
        CType(Me.CHK_Akoustika_STX3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Akoustika_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Akoustika_STX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Akoustika_STX3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Akoustika_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Akoustika_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Akoustika_STX3_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Akoustika_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_3.SuspendLayout()
        CType(Me.CHK_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Ypoomades_Megafwnwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Megafwna_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Megafwna_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Spin_Ekptwsh_Stock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Ekptwsh_Ergasthrio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(800, 30)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "GroupControl1"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(215, 5)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(580, 20)
        Me.TXT_Kwdikos.TabIndex = 0
        Me.TXT_Kwdikos.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 369)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(800, 34)
        Me.Group_OK_Cancel.TabIndex = 1
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(648, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 6
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = My.Resources.Resources.checkbox_16x16
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 5
        Me.BTN_OK.Text = "Αποθήκευση"
        '
        'Group_2
        '
        Me.Group_2.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_2.Appearance.Options.UseBorderColor = True
        Me.Group_2.Controls.Add(Me.LAB_Info_1)
        Me.Group_2.Controls.Add(Me.LAB_Info_2)
        Me.Group_2.Controls.Add(Me.CHK_Akoustika_STX3)
        Me.Group_2.Controls.Add(Me.CHK_Akoustika_STX2)
        Me.Group_2.Controls.Add(Me.CHK_COMBO_Ypoomades_Akoustikwn)
        Me.Group_2.Controls.Add(Me.LabelControl3)
        Me.Group_2.Controls.Add(Me.GLUE_Akoustika_STX1)
        Me.Group_2.Controls.Add(Me.GLUE_Akoustika_STX3)
        Me.Group_2.Controls.Add(Me.GLUE_Akoustika_STX2)
        Me.Group_2.Controls.Add(Me.CHK_COMBO_Akoustika_STX1_Times)
        Me.Group_2.Controls.Add(Me.LabelControl11)
        Me.Group_2.Controls.Add(Me.CHK_COMBO_Akoustika_STX3_Times)
        Me.Group_2.Controls.Add(Me.CHK_COMBO_Akoustika_STX2_Times)
        Me.Group_2.Controls.Add(Me.LabelControl13)
        Me.Group_2.Controls.Add(Me.LabelControl12)
        Me.Group_2.Location = New System.Drawing.Point(6, 42)
        Me.Group_2.Name = "Group_2"
        Me.Group_2.Size = New System.Drawing.Size(800, 129)
        Me.Group_2.TabIndex = 14
        Me.Group_2.Text = "Προσδιορισμός Ακουστικών"
        '
        'LAB_Info_1
        '
        Me.LAB_Info_1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LAB_Info_1.Appearance.Options.UseForeColor = True
        Me.LAB_Info_1.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LAB_Info_1.ImageOptions.Image = CType(resources.GetObject("LAB_Info_1.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Info_1.Location = New System.Drawing.Point(189, 29)
        Me.LAB_Info_1.Name = "LAB_Info_1"
        Me.LAB_Info_1.Size = New System.Drawing.Size(21, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem1.Text = "Υποομάδες ειδών που δηλώνουν Ακουστικά." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Για τροποποίηση ρύθμισης: Ρυθμίσεις -> Ρυθμίσεις B2B -> Γενικές Ρυθμίσε" & _
    "ις B2B"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LAB_Info_1.SuperTip = SuperToolTip1
        Me.LAB_Info_1.TabIndex = 14
        Me.LAB_Info_1.Text = "       "
        '
        'LAB_Info_2
        '
        Me.LAB_Info_2.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LAB_Info_2.Appearance.Options.UseForeColor = True
        Me.LAB_Info_2.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LAB_Info_2.ImageOptions.Image = CType(resources.GetObject("LAB_Info_2.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Info_2.Location = New System.Drawing.Point(189, 55)
        Me.LAB_Info_2.Name = "LAB_Info_2"
        Me.LAB_Info_2.Size = New System.Drawing.Size(21, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem2.Text = "Βασικό Τεχνικό Χαρακτηριστικό Ακουστικού." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Για τροποποίηση ρύθ" & _
    "μισης: Ρυθμίσεις -> Ρυθμίσεις B2B -> Γενικές Ρυθμίσεις B2B"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.LAB_Info_2.SuperTip = SuperToolTip2
        Me.LAB_Info_2.TabIndex = 14
        Me.LAB_Info_2.Text = "       "
        '
        'CHK_Akoustika_STX3
        '
        Me.CHK_Akoustika_STX3.Location = New System.Drawing.Point(191, 104)
        Me.CHK_Akoustika_STX3.Name = "CHK_Akoustika_STX3"
        Me.CHK_Akoustika_STX3.Properties.Caption = ""
        Me.CHK_Akoustika_STX3.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Akoustika_STX3.TabIndex = 15
        '
        'CHK_Akoustika_STX2
        '
        Me.CHK_Akoustika_STX2.Location = New System.Drawing.Point(191, 78)
        Me.CHK_Akoustika_STX2.Name = "CHK_Akoustika_STX2"
        Me.CHK_Akoustika_STX2.Properties.Caption = ""
        Me.CHK_Akoustika_STX2.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Akoustika_STX2.TabIndex = 15
        '
        'CHK_COMBO_Ypoomades_Akoustikwn
        '
        Me.CHK_COMBO_Ypoomades_Akoustikwn.EditValue = ""
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Location = New System.Drawing.Point(215, 25)
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Name = "CHK_COMBO_Ypoomades_Akoustikwn"
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties.ReadOnly = True
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Size = New System.Drawing.Size(580, 20)
        Me.CHK_COMBO_Ypoomades_Akoustikwn.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Υποομάδες Ακουστικών:"
        '
        'GLUE_Akoustika_STX1
        '
        Me.GLUE_Akoustika_STX1.Location = New System.Drawing.Point(215, 52)
        Me.GLUE_Akoustika_STX1.Name = "GLUE_Akoustika_STX1"
        Me.GLUE_Akoustika_STX1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Akoustika_STX1.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Akoustika_STX1.Properties.PopupView = Me.GridView3
        Me.GLUE_Akoustika_STX1.Properties.ReadOnly = True
        Me.GLUE_Akoustika_STX1.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Akoustika_STX1.TabIndex = 3
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'GLUE_Akoustika_STX3
        '
        Me.GLUE_Akoustika_STX3.Location = New System.Drawing.Point(215, 104)
        Me.GLUE_Akoustika_STX3.Name = "GLUE_Akoustika_STX3"
        Me.GLUE_Akoustika_STX3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Akoustika_STX3.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Akoustika_STX3.Properties.PopupView = Me.GridView6
        Me.GLUE_Akoustika_STX3.Properties.ReadOnly = True
        Me.GLUE_Akoustika_STX3.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Akoustika_STX3.TabIndex = 3
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GLUE_Akoustika_STX2
        '
        Me.GLUE_Akoustika_STX2.Location = New System.Drawing.Point(215, 78)
        Me.GLUE_Akoustika_STX2.Name = "GLUE_Akoustika_STX2"
        Me.GLUE_Akoustika_STX2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Akoustika_STX2.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Akoustika_STX2.Properties.PopupView = Me.GridView5
        Me.GLUE_Akoustika_STX2.Properties.ReadOnly = True
        Me.GLUE_Akoustika_STX2.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Akoustika_STX2.TabIndex = 3
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'CHK_COMBO_Akoustika_STX1_Times
        '
        Me.CHK_COMBO_Akoustika_STX1_Times.EditValue = ""
        Me.CHK_COMBO_Akoustika_STX1_Times.Location = New System.Drawing.Point(440, 52)
        Me.CHK_COMBO_Akoustika_STX1_Times.Name = "CHK_COMBO_Akoustika_STX1_Times"
        Me.CHK_COMBO_Akoustika_STX1_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Akoustika_STX1_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Akoustika_STX1_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Akoustika_STX1_Times.TabIndex = 2
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Τεχνικό Χαρακτηριστικό 1 / Τιμές:"
        '
        'CHK_COMBO_Akoustika_STX3_Times
        '
        Me.CHK_COMBO_Akoustika_STX3_Times.EditValue = ""
        Me.CHK_COMBO_Akoustika_STX3_Times.Location = New System.Drawing.Point(440, 104)
        Me.CHK_COMBO_Akoustika_STX3_Times.Name = "CHK_COMBO_Akoustika_STX3_Times"
        Me.CHK_COMBO_Akoustika_STX3_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Akoustika_STX3_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Akoustika_STX3_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Akoustika_STX3_Times.TabIndex = 2
        '
        'CHK_COMBO_Akoustika_STX2_Times
        '
        Me.CHK_COMBO_Akoustika_STX2_Times.EditValue = ""
        Me.CHK_COMBO_Akoustika_STX2_Times.Location = New System.Drawing.Point(440, 78)
        Me.CHK_COMBO_Akoustika_STX2_Times.Name = "CHK_COMBO_Akoustika_STX2_Times"
        Me.CHK_COMBO_Akoustika_STX2_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Akoustika_STX2_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Akoustika_STX2_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Akoustika_STX2_Times.TabIndex = 2
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Τεχνικό Χαρακτηριστικό 3 / Τιμές:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "Τεχνικό Χαρακτηριστικό 2 / Τιμές:"
        '
        'Group_3
        '
        Me.Group_3.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_3.Appearance.Options.UseBorderColor = True
        Me.Group_3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_3.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_3.Controls.Add(Me.LAB_Info_3)
        Me.Group_3.Controls.Add(Me.CHK_Megafwna_STX2)
        Me.Group_3.Controls.Add(Me.GLUE_Ypoomades_Megafwnwn)
        Me.Group_3.Controls.Add(Me.LabelControl2)
        Me.Group_3.Controls.Add(Me.CHK_Megafwna_STX1)
        Me.Group_3.Controls.Add(Me.GLUE_Megafwna_STX1)
        Me.Group_3.Controls.Add(Me.CHK_COMBO_Megafwna_STX2_Times)
        Me.Group_3.Controls.Add(Me.LabelControl4)
        Me.Group_3.Controls.Add(Me.CHK_COMBO_Megafwna_STX1_Times)
        Me.Group_3.Controls.Add(Me.GLUE_Megafwna_STX2)
        Me.Group_3.Controls.Add(Me.LabelControl5)
        Me.Group_3.Location = New System.Drawing.Point(6, 177)
        Me.Group_3.Name = "Group_3"
        Me.Group_3.Size = New System.Drawing.Size(800, 103)
        Me.Group_3.TabIndex = 15
        Me.Group_3.Text = "Προσδιορισμός Συμβατών Parts"
        '
        'LAB_Info_3
        '
        Me.LAB_Info_3.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LAB_Info_3.Appearance.Options.UseForeColor = True
        Me.LAB_Info_3.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LAB_Info_3.ImageOptions.Image = CType(resources.GetObject("LAB_Info_3.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Info_3.Location = New System.Drawing.Point(189, 29)
        Me.LAB_Info_3.Name = "LAB_Info_3"
        Me.LAB_Info_3.Size = New System.Drawing.Size(21, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem3.Text = "1. Ορισμός της Ομάδας Ειδών που περιέχει το συμβατό p;art." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Ορισμός των Τεχνικών Χαρακ" & _
    "τηριστικών των parts που θα συσχετιστούν με τα συγκεκριμένα Ακουστικά."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.LAB_Info_3.SuperTip = SuperToolTip3
        Me.LAB_Info_3.TabIndex = 14
        Me.LAB_Info_3.Text = "       "
        '
        'CHK_Megafwna_STX2
        '
        Me.CHK_Megafwna_STX2.Location = New System.Drawing.Point(191, 78)
        Me.CHK_Megafwna_STX2.Name = "CHK_Megafwna_STX2"
        Me.CHK_Megafwna_STX2.Properties.Caption = ""
        Me.CHK_Megafwna_STX2.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Megafwna_STX2.TabIndex = 15
        '
        'GLUE_Ypoomades_Megafwnwn
        '
        Me.GLUE_Ypoomades_Megafwnwn.Location = New System.Drawing.Point(215, 26)
        Me.GLUE_Ypoomades_Megafwnwn.Name = "GLUE_Ypoomades_Megafwnwn"
        Me.GLUE_Ypoomades_Megafwnwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Ypoomades_Megafwnwn.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Ypoomades_Megafwnwn.Properties.PopupView = Me.GridView1
        Me.GLUE_Ypoomades_Megafwnwn.Size = New System.Drawing.Size(580, 20)
        Me.GLUE_Ypoomades_Megafwnwn.TabIndex = 3
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Υποομάδα Μεγαφώνων:"
        '
        'CHK_Megafwna_STX1
        '
        Me.CHK_Megafwna_STX1.Location = New System.Drawing.Point(191, 52)
        Me.CHK_Megafwna_STX1.Name = "CHK_Megafwna_STX1"
        Me.CHK_Megafwna_STX1.Properties.Caption = ""
        Me.CHK_Megafwna_STX1.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Megafwna_STX1.TabIndex = 15
        '
        'GLUE_Megafwna_STX1
        '
        Me.GLUE_Megafwna_STX1.Location = New System.Drawing.Point(215, 52)
        Me.GLUE_Megafwna_STX1.Name = "GLUE_Megafwna_STX1"
        Me.GLUE_Megafwna_STX1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Megafwna_STX1.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Megafwna_STX1.Properties.PopupView = Me.GridView2
        Me.GLUE_Megafwna_STX1.Properties.ReadOnly = True
        Me.GLUE_Megafwna_STX1.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Megafwna_STX1.TabIndex = 3
        Me.GLUE_Megafwna_STX1.Tag = "1"
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'CHK_COMBO_Megafwna_STX2_Times
        '
        Me.CHK_COMBO_Megafwna_STX2_Times.EditValue = ""
        Me.CHK_COMBO_Megafwna_STX2_Times.Location = New System.Drawing.Point(440, 78)
        Me.CHK_COMBO_Megafwna_STX2_Times.Name = "CHK_COMBO_Megafwna_STX2_Times"
        Me.CHK_COMBO_Megafwna_STX2_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Megafwna_STX2_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Megafwna_STX2_Times.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Τεχνικό Χαρακτηριστικό 1 / Τιμές:"
        '
        'CHK_COMBO_Megafwna_STX1_Times
        '
        Me.CHK_COMBO_Megafwna_STX1_Times.EditValue = ""
        Me.CHK_COMBO_Megafwna_STX1_Times.Location = New System.Drawing.Point(440, 52)
        Me.CHK_COMBO_Megafwna_STX1_Times.Name = "CHK_COMBO_Megafwna_STX1_Times"
        Me.CHK_COMBO_Megafwna_STX1_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Megafwna_STX1_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Megafwna_STX1_Times.TabIndex = 2
        '
        'GLUE_Megafwna_STX2
        '
        Me.GLUE_Megafwna_STX2.Location = New System.Drawing.Point(215, 78)
        Me.GLUE_Megafwna_STX2.Name = "GLUE_Megafwna_STX2"
        Me.GLUE_Megafwna_STX2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Megafwna_STX2.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Megafwna_STX2.Properties.PopupView = Me.GridView4
        Me.GLUE_Megafwna_STX2.Properties.ReadOnly = True
        Me.GLUE_Megafwna_STX2.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Megafwna_STX2.TabIndex = 3
        Me.GLUE_Megafwna_STX2.Tag = "2"
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Τεχνικό Χαρακτηριστικό 2 / Τιμές:"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Spin_Ekptwsh_Stock)
        Me.GroupControl2.Controls.Add(Me.Spin_Ekptwsh_Ergasthrio)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 286)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(800, 77)
        Me.GroupControl2.TabIndex = 16
        Me.GroupControl2.Text = "Ρυθμίσεις Συμβατών Parts (Κατά την επιλογή τους σε παραγγελία Εργαστηρίου ή Stock" & _
    ")"
        '
        'Spin_Ekptwsh_Stock
        '
        Me.Spin_Ekptwsh_Stock.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Ekptwsh_Stock.Location = New System.Drawing.Point(440, 52)
        Me.Spin_Ekptwsh_Stock.Name = "Spin_Ekptwsh_Stock"
        Me.Spin_Ekptwsh_Stock.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Ekptwsh_Stock.Properties.DisplayFormat.FormatString = "P"
        Me.Spin_Ekptwsh_Stock.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh_Stock.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh_Stock.Properties.MaskSettings.Set("mask", "P")
        Me.Spin_Ekptwsh_Stock.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Ekptwsh_Stock.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Ekptwsh_Stock.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Ekptwsh_Stock.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Spin_Ekptwsh_Stock.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Ekptwsh_Stock.Size = New System.Drawing.Size(355, 20)
        Me.Spin_Ekptwsh_Stock.TabIndex = 0
        '
        'Spin_Ekptwsh_Ergasthrio
        '
        Me.Spin_Ekptwsh_Ergasthrio.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Ekptwsh_Ergasthrio.Location = New System.Drawing.Point(440, 26)
        Me.Spin_Ekptwsh_Ergasthrio.Name = "Spin_Ekptwsh_Ergasthrio"
        Me.Spin_Ekptwsh_Ergasthrio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Ekptwsh_Ergasthrio.Properties.DisplayFormat.FormatString = "P"
        Me.Spin_Ekptwsh_Ergasthrio.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh_Ergasthrio.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh_Ergasthrio.Properties.MaskSettings.Set("mask", "P")
        Me.Spin_Ekptwsh_Ergasthrio.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Ekptwsh_Ergasthrio.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Ekptwsh_Ergasthrio.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Ekptwsh_Ergasthrio.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Spin_Ekptwsh_Ergasthrio.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Ekptwsh_Ergasthrio.Size = New System.Drawing.Size(355, 20)
        Me.Spin_Ekptwsh_Ergasthrio.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(249, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Παραγγελίες Stock / Έκπτωση (Επί Τιμοκαταλόγου):"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(284, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Παραγγελίες Εργαστηρίου / Έκπτωση (Επί Τιμοκαταλόγου):"
        '
        'Settings_M1_Akoustika_Typoi_Parts_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(811, 408)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_3)
        Me.Controls.Add(Me.Group_2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = My.Resources.Resources.initialstate_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M1_Akoustika_Typoi_Parts_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Συμβατών Parts"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.Group_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_2.ResumeLayout(False)
        Me.Group_2.PerformLayout()
        CType(Me.CHK_Akoustika_STX3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Akoustika_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Akoustika_STX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Akoustika_STX3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Akoustika_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Akoustika_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Akoustika_STX3_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Akoustika_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_3.ResumeLayout(False)
        Me.Group_3.PerformLayout()
        CType(Me.CHK_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Ypoomades_Megafwnwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Megafwna_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Megafwna_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.Spin_Ekptwsh_Stock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Ekptwsh_Ergasthrio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Group_2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LAB_Info_1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Info_2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Akoustika_STX3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CHK_Akoustika_STX2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CHK_COMBO_Ypoomades_Akoustikwn As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GLUE_Akoustika_STX1 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GLUE_Akoustika_STX3 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GLUE_Akoustika_STX2 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CHK_COMBO_Akoustika_STX1_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_COMBO_Akoustika_STX3_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents CHK_COMBO_Akoustika_STX2_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LAB_Info_3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Megafwna_STX2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GLUE_Ypoomades_Megafwnwn As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Megafwna_STX1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GLUE_Megafwna_STX1 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CHK_COMBO_Megafwna_STX2_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_COMBO_Megafwna_STX1_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents GLUE_Megafwna_STX2 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Spin_Ekptwsh_Ergasthrio As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Spin_Ekptwsh_Stock As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
End Class
