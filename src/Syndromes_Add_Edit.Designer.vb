<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Syndromes_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Syndromes_Add_Edit))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LUE_Ypokatasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.BTN_Refresh_Timh_Pwlhshs = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Refresh_Timh_Agoras = New DevExpress.XtraEditors.SimpleButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Spin_Timh_Pwlhshs = New DevExpress.XtraEditors.SpinEdit()
        Me.DT_Schedule_Start = New DevExpress.XtraEditors.DateEdit()
        Me.CHK_Mono_Energoi_Pelates = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_Mono_Energes_Yphresies = New DevExpress.XtraEditors.CheckEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Spin_Timh_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.TXT_Kwd_Eidous = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwd_Yphresias = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Ypokatasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwd_Pelath = New DevExpress.XtraEditors.TextEdit()
        Me.CHK_Schedule_Start = New DevExpress.XtraEditors.CheckEdit()
        Me.TXT_Posothta_Periodou = New DevExpress.XtraEditors.TextEdit()
        Me.CHK_Katakermatismos = New DevExpress.XtraEditors.CheckEdit()
        Me.TXT_Periodikothta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Eidos_Apothikhs = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Yphresies = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pelaths = New DevExpress.XtraEditors.LookUpEdit()
        Me.Chk_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Timh_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Schedule_Start.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Schedule_Start.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Mono_Energoi_Pelates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Mono_Energes_Yphresies.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Eidous.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Yphresias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Pelath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Schedule_Start.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Posothta_Periodou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Apothikhs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Yphresies.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LUE_Ypokatasthma)
        Me.GroupControl1.Controls.Add(Me.BTN_Refresh_Timh_Pwlhshs)
        Me.GroupControl1.Controls.Add(Me.BTN_Refresh_Timh_Agoras)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.Spin_Timh_Pwlhshs)
        Me.GroupControl1.Controls.Add(Me.DT_Schedule_Start)
        Me.GroupControl1.Controls.Add(Me.CHK_Mono_Energoi_Pelates)
        Me.GroupControl1.Controls.Add(Me.CHK_Mono_Energes_Yphresies)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Spin_Timh_Agoras)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Eidous)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Yphresias)
        Me.GroupControl1.Controls.Add(Me.TXT_Ypokatasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Pelath)
        Me.GroupControl1.Controls.Add(Me.CHK_Schedule_Start)
        Me.GroupControl1.Controls.Add(Me.TXT_Posothta_Periodou)
        Me.GroupControl1.Controls.Add(Me.CHK_Katakermatismos)
        Me.GroupControl1.Controls.Add(Me.TXT_Periodikothta)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.TXT_Eidos_Apothikhs)
        Me.GroupControl1.Controls.Add(Me.LUE_Yphresies)
        Me.GroupControl1.Controls.Add(Me.LUE_Pelaths)
        Me.GroupControl1.Controls.Add(Me.Chk_Enabled)
        Me.GroupControl1.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(684, 383)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Συνδρομής"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LUE_Ypokatasthma
        '
        Me.LUE_Ypokatasthma.Location = New System.Drawing.Point(260, 78)
        Me.LUE_Ypokatasthma.Name = "LUE_Ypokatasthma"
        Me.LUE_Ypokatasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Ypokatasthma.Properties.NullText = "[Δεν έχετε επιλέξει Υποκατάστημα...]"
        Me.LUE_Ypokatasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Ypokatasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Ypokatasthma.Size = New System.Drawing.Size(418, 20)
        Me.LUE_Ypokatasthma.TabIndex = 22
        '
        'BTN_Refresh_Timh_Pwlhshs
        '
        Me.BTN_Refresh_Timh_Pwlhshs.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Refresh_Timh_Pwlhshs.Appearance.Options.UseBackColor = True
        Me.BTN_Refresh_Timh_Pwlhshs.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.refreshallpivottable_16x16
        Me.BTN_Refresh_Timh_Pwlhshs.Location = New System.Drawing.Point(149, 209)
        Me.BTN_Refresh_Timh_Pwlhshs.Name = "BTN_Refresh_Timh_Pwlhshs"
        Me.BTN_Refresh_Timh_Pwlhshs.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Refresh_Timh_Pwlhshs.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Refresh_Timh_Pwlhshs.Size = New System.Drawing.Size(23, 20)
        ToolTipTitleItem1.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.info_16x16
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BTN_Refresh_Timh_Pwlhshs.SuperTip = SuperToolTip1
        Me.BTN_Refresh_Timh_Pwlhshs.TabIndex = 14
        Me.BTN_Refresh_Timh_Pwlhshs.TabStop = False
        Me.BTN_Refresh_Timh_Pwlhshs.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Refresh_Timh_Pwlhshs.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'BTN_Refresh_Timh_Agoras
        '
        Me.BTN_Refresh_Timh_Agoras.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Refresh_Timh_Agoras.Appearance.Options.UseBackColor = True
        Me.BTN_Refresh_Timh_Agoras.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.refreshallpivottable_16x16
        Me.BTN_Refresh_Timh_Agoras.Location = New System.Drawing.Point(149, 183)
        Me.BTN_Refresh_Timh_Agoras.Name = "BTN_Refresh_Timh_Agoras"
        Me.BTN_Refresh_Timh_Agoras.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Refresh_Timh_Agoras.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Refresh_Timh_Agoras.Size = New System.Drawing.Size(23, 20)
        ToolTipTitleItem2.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.info_16x16
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem18.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.BTN_Refresh_Timh_Agoras.SuperTip = SuperToolTip2
        Me.BTN_Refresh_Timh_Agoras.TabIndex = 12
        Me.BTN_Refresh_Timh_Agoras.TabStop = False
        Me.BTN_Refresh_Timh_Agoras.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.BTN_Refresh_Timh_Agoras.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'Label17
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label17, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Τιμή Πώλησης:"
        '
        'Label8
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label8, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Τιμή Αγοράς:"
        '
        'Spin_Timh_Pwlhshs
        '
        Me.Spin_Timh_Pwlhshs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Timh_Pwlhshs.Location = New System.Drawing.Point(174, 208)
        Me.Spin_Timh_Pwlhshs.Name = "Spin_Timh_Pwlhshs"
        Me.Spin_Timh_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Timh_Pwlhshs.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Timh_Pwlhshs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Timh_Pwlhshs.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Timh_Pwlhshs.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Timh_Pwlhshs.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Timh_Pwlhshs.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Timh_Pwlhshs.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Timh_Pwlhshs.Size = New System.Drawing.Size(504, 20)
        Me.Spin_Timh_Pwlhshs.TabIndex = 15
        '
        'DT_Schedule_Start
        '
        Me.DT_Schedule_Start.EditValue = Nothing
        Me.DT_Schedule_Start.Enabled = False
        Me.DT_Schedule_Start.Location = New System.Drawing.Point(174, 303)
        Me.DT_Schedule_Start.Name = "DT_Schedule_Start"
        Me.DT_Schedule_Start.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Schedule_Start.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Schedule_Start.Size = New System.Drawing.Size(504, 20)
        ToolTipItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem3.Text = "Ορισμός ημερομηνίας προγραμματισμένης έναρξης. Η <b>πρώτη</b> ανανέωση της συνδρομής θα εμφανιστεί στην λίστα ανανεώσεων την συγκεκριμένη ημερομηνία"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.DT_Schedule_Start.SuperTip = SuperToolTip3
        Me.DT_Schedule_Start.TabIndex = 18
        '
        'CHK_Mono_Energoi_Pelates
        '
        Me.CHK_Mono_Energoi_Pelates.Location = New System.Drawing.Point(152, 52)
        Me.CHK_Mono_Energoi_Pelates.Name = "CHK_Mono_Energoi_Pelates"
        Me.CHK_Mono_Energoi_Pelates.Properties.Caption = ""
        Me.CHK_Mono_Energoi_Pelates.Size = New System.Drawing.Size(16, 20)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Προβολή μόνο των Ενεργών Πελατών.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem3)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.CHK_Mono_Energoi_Pelates.SuperTip = SuperToolTip4
        Me.CHK_Mono_Energoi_Pelates.TabIndex = 2
        '
        'CHK_Mono_Energes_Yphresies
        '
        Me.CHK_Mono_Energes_Yphresies.Location = New System.Drawing.Point(152, 104)
        Me.CHK_Mono_Energes_Yphresies.Name = "CHK_Mono_Energes_Yphresies"
        Me.CHK_Mono_Energes_Yphresies.Properties.Caption = ""
        Me.CHK_Mono_Energes_Yphresies.Size = New System.Drawing.Size(16, 20)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem5.Text = "<color=Red>Προβολή μόνο των Ενεργών Συνδρομητικών Υπηρεσιών.</color>"
        SuperToolTip5.Items.Add(ToolTipTitleItem4)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.CHK_Mono_Energes_Yphresies.SuperTip = SuperToolTip5
        Me.CHK_Mono_Energes_Yphresies.TabIndex = 5
        '
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(5, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Περιοδικότητα:"
        '
        'Spin_Timh_Agoras
        '
        Me.Spin_Timh_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Timh_Agoras.Location = New System.Drawing.Point(174, 182)
        Me.Spin_Timh_Agoras.Name = "Spin_Timh_Agoras"
        Me.Spin_Timh_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Timh_Agoras.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Timh_Agoras.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Timh_Agoras.Properties.EditFormat.FormatString = "c"
        Me.Spin_Timh_Agoras.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Timh_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Timh_Agoras.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Timh_Agoras.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Timh_Agoras.Size = New System.Drawing.Size(504, 20)
        Me.Spin_Timh_Agoras.TabIndex = 13
        '
        'TXT_Kwd_Eidous
        '
        Me.TXT_Kwd_Eidous.Location = New System.Drawing.Point(174, 156)
        Me.TXT_Kwd_Eidous.Name = "TXT_Kwd_Eidous"
        Me.TXT_Kwd_Eidous.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Eidous.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Kwd_Eidous.Properties.ReadOnly = True
        Me.TXT_Kwd_Eidous.Size = New System.Drawing.Size(80, 20)
        Me.TXT_Kwd_Eidous.TabIndex = 10
        Me.TXT_Kwd_Eidous.TabStop = False
        '
        'TXT_Kwd_Yphresias
        '
        Me.TXT_Kwd_Yphresias.Location = New System.Drawing.Point(174, 104)
        Me.TXT_Kwd_Yphresias.Name = "TXT_Kwd_Yphresias"
        Me.TXT_Kwd_Yphresias.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Yphresias.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Kwd_Yphresias.Properties.ReadOnly = True
        Me.TXT_Kwd_Yphresias.Size = New System.Drawing.Size(80, 20)
        Me.TXT_Kwd_Yphresias.TabIndex = 6
        Me.TXT_Kwd_Yphresias.TabStop = False
        '
        'TXT_Ypokatasthma_Kwd
        '
        Me.TXT_Ypokatasthma_Kwd.EditValue = "-1"
        Me.TXT_Ypokatasthma_Kwd.Location = New System.Drawing.Point(174, 78)
        Me.TXT_Ypokatasthma_Kwd.Name = "TXT_Ypokatasthma_Kwd"
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Ypokatasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Ypokatasthma_Kwd.Size = New System.Drawing.Size(80, 20)
        Me.TXT_Ypokatasthma_Kwd.TabIndex = 3
        Me.TXT_Ypokatasthma_Kwd.TabStop = False
        '
        'TXT_Kwd_Pelath
        '
        Me.TXT_Kwd_Pelath.Location = New System.Drawing.Point(174, 52)
        Me.TXT_Kwd_Pelath.Name = "TXT_Kwd_Pelath"
        Me.TXT_Kwd_Pelath.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Pelath.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Kwd_Pelath.Properties.ReadOnly = True
        Me.TXT_Kwd_Pelath.Size = New System.Drawing.Size(80, 20)
        Me.TXT_Kwd_Pelath.TabIndex = 3
        Me.TXT_Kwd_Pelath.TabStop = False
        '
        'CHK_Schedule_Start
        '
        Me.CHK_Schedule_Start.Location = New System.Drawing.Point(152, 303)
        Me.CHK_Schedule_Start.Name = "CHK_Schedule_Start"
        Me.CHK_Schedule_Start.Properties.Caption = ""
        Me.CHK_Schedule_Start.Size = New System.Drawing.Size(16, 20)
        ToolTipTitleItem5.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.info_16x16
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem6.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem6.Text = resources.GetString("ToolTipItem13.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem5)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.CHK_Schedule_Start.SuperTip = SuperToolTip6
        Me.CHK_Schedule_Start.TabIndex = 17
        '
        'TXT_Posothta_Periodou
        '
        Me.TXT_Posothta_Periodou.EditValue = ""
        Me.TXT_Posothta_Periodou.Location = New System.Drawing.Point(174, 130)
        Me.TXT_Posothta_Periodou.Name = "TXT_Posothta_Periodou"
        Me.TXT_Posothta_Periodou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Posothta_Periodou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Posothta_Periodou.Properties.NullText = "Νέος..."
        Me.TXT_Posothta_Periodou.Properties.ReadOnly = True
        Me.TXT_Posothta_Periodou.Size = New System.Drawing.Size(80, 20)
        Me.TXT_Posothta_Periodou.TabIndex = 8
        Me.TXT_Posothta_Periodou.TabStop = False
        '
        'CHK_Katakermatismos
        '
        Me.CHK_Katakermatismos.Enabled = False
        Me.CHK_Katakermatismos.Location = New System.Drawing.Point(152, 329)
        Me.CHK_Katakermatismos.Name = "CHK_Katakermatismos"
        Me.CHK_Katakermatismos.Properties.Caption = ""
        Me.CHK_Katakermatismos.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Katakermatismos.TabIndex = 19
        Me.CHK_Katakermatismos.TabStop = False
        '
        'TXT_Periodikothta
        '
        Me.TXT_Periodikothta.EditValue = ""
        Me.TXT_Periodikothta.Location = New System.Drawing.Point(260, 130)
        Me.TXT_Periodikothta.Name = "TXT_Periodikothta"
        Me.TXT_Periodikothta.Properties.NullText = "Νέος..."
        Me.TXT_Periodikothta.Properties.ReadOnly = True
        Me.TXT_Periodikothta.Size = New System.Drawing.Size(418, 20)
        Me.TXT_Periodikothta.TabIndex = 9
        Me.TXT_Periodikothta.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 332)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(137, 13)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Πώληση με Κατακερματισμό:"
        '
        'TXT_Eidos_Apothikhs
        '
        Me.TXT_Eidos_Apothikhs.Location = New System.Drawing.Point(260, 156)
        Me.TXT_Eidos_Apothikhs.Name = "TXT_Eidos_Apothikhs"
        Me.TXT_Eidos_Apothikhs.Properties.ReadOnly = True
        Me.TXT_Eidos_Apothikhs.Size = New System.Drawing.Size(418, 20)
        Me.TXT_Eidos_Apothikhs.TabIndex = 11
        Me.TXT_Eidos_Apothikhs.TabStop = False
        '
        'LUE_Yphresies
        '
        Me.LUE_Yphresies.Location = New System.Drawing.Point(260, 104)
        Me.LUE_Yphresies.Name = "LUE_Yphresies"
        Me.LUE_Yphresies.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Yphresies.Properties.NullText = "[Δεν έχετε επιλέξει Υπηρεσία...]"
        Me.LUE_Yphresies.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Yphresies.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Yphresies.Size = New System.Drawing.Size(418, 20)
        Me.LUE_Yphresies.TabIndex = 7
        '
        'LUE_Pelaths
        '
        Me.LUE_Pelaths.Location = New System.Drawing.Point(260, 52)
        Me.LUE_Pelaths.Name = "LUE_Pelaths"
        Me.LUE_Pelaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pelaths.Properties.NullText = "[Δεν έχετε επιλέξει Πελάτη...]"
        Me.LUE_Pelaths.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pelaths.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Pelaths.Size = New System.Drawing.Size(418, 20)
        Me.LUE_Pelaths.TabIndex = 4
        '
        'Chk_Enabled
        '
        Me.Chk_Enabled.EditValue = True
        Me.Chk_Enabled.Location = New System.Drawing.Point(152, 355)
        Me.Chk_Enabled.Name = "Chk_Enabled"
        Me.Chk_Enabled.Properties.Caption = ""
        Me.Chk_Enabled.Size = New System.Drawing.Size(16, 20)
        Me.Chk_Enabled.TabIndex = 21
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.Location = New System.Drawing.Point(174, 234)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 1000
        Me.Memo_Sxolia.Size = New System.Drawing.Size(504, 63)
        Me.Memo_Sxolia.TabIndex = 16
        '
        'Label1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Κωδικός Συνδρομής:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(174, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(504, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Label5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(5, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Είδος Αποθήκης:"
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Στοιχεία Υπηρεσίας:"
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(5, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Υποκατάστημα Πελάτη:"
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Πελάτης:"
        '
        'Label9
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label9, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(5, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Σχόλια:"
        '
        'Label7
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label7, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 306)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(141, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Προγραμματισμός Έναρξης:"
        '
        'Label10
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label10, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(5, 358)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Ενεργή Συνδρομή:"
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
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 395)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(684, 34)
        Me.Group_OK_Cancel.TabIndex = 1
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(534, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 1
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Syndromes_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(696, 434)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Syndromes_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Syndromes_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Syndromes_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προσθήκη Συνδρομής"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Timh_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Schedule_Start.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Schedule_Start.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Mono_Energoi_Pelates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Mono_Energes_Yphresies.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Eidous.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Yphresias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Pelath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Schedule_Start.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Posothta_Periodou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Katakermatismos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Periodikothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Eidos_Apothikhs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Yphresies.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Memo_Sxolia As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Spin_Timh_Agoras As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As Label
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Spin_Timh_Pwlhshs As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Chk_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents LUE_Yphresies As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Pelaths As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT_Periodikothta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Eidos_Apothikhs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As Label
    Friend WithEvents BTN_Refresh_Timh_Pwlhshs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Refresh_Timh_Agoras As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Katakermatismos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Kwd_Pelath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwd_Eidous As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwd_Yphresias As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Mono_Energes_Yphresies As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CHK_Mono_Energoi_Pelates As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DT_Schedule_Start As DevExpress.XtraEditors.DateEdit
    Friend WithEvents CHK_Schedule_Start As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label7 As Label
    Friend WithEvents TXT_Posothta_Periodou As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As Label
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LUE_Ypokatasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Ypokatasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As Label
End Class
