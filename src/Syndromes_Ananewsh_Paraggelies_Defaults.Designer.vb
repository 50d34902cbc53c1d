<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Syndromes_Ananewsh_Paraggelies_Defaults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Syndromes_Ananewsh_Paraggelies_Defaults))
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
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Times_Me_FPA = New DevExpress.XtraEditors.CheckEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.MEMO_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LUE_Oxhma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Pros = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Apo = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Skopos_Diakinhshs_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Apo_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Tropos_Eisprakshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Parastatiko_Pistwshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Parastatiko = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Pros_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Oxhma_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katasthma_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Apothikh_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Parastatiko_Pistwshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tropos_Eisprakshs_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katastash_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MEMO_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Oxhma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Skopos_Diakinhshs_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apo_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Parastatiko_Pistwshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pros_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Oxhma_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apothikh_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Parastatiko_Pistwshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tropos_Eisprakshs_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.CHK_Times_Me_FPA)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.MEMO_Shmeiwseis)
        Me.GroupControl1.Controls.Add(Me.LUE_Oxhma)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LUE_Pros)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LUE_Apo)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LUE_Skopos_Diakinhshs)
        Me.GroupControl1.Controls.Add(Me.TXT_Skopos_Diakinhshs_kwd)
        Me.GroupControl1.Controls.Add(Me.LUE_Katastash)
        Me.GroupControl1.Controls.Add(Me.TXT_Apo_kwd)
        Me.GroupControl1.Controls.Add(Me.LUE_Tropos_Eisprakshs)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LUE_Parastatiko_Pistwshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Parastatiko)
        Me.GroupControl1.Controls.Add(Me.TXT_Pros_kwd)
        Me.GroupControl1.Controls.Add(Me.LUE_Apothikh)
        Me.GroupControl1.Controls.Add(Me.LabelControl45)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.TXT_Oxhma_kwd)
        Me.GroupControl1.Controls.Add(Me.LUE_Katasthma)
        Me.GroupControl1.Controls.Add(Me.LabelControl53)
        Me.GroupControl1.Controls.Add(Me.LabelControl52)
        Me.GroupControl1.Controls.Add(Me.TXT_Katasthma_kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl51)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.LabelControl50)
        Me.GroupControl1.Controls.Add(Me.TXT_Apothikh_kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl49)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl48)
        Me.GroupControl1.Controls.Add(Me.LabelControl47)
        Me.GroupControl1.Controls.Add(Me.LabelControl46)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko_Pistwshs_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko_Kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl44)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl42)
        Me.GroupControl1.Controls.Add(Me.TXT_Tropos_Eisprakshs_kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash_kwd)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(648, 446)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Προεπιλογές Παραγγελίας"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'CHK_Times_Me_FPA
        '
        Me.CHK_Times_Me_FPA.Enabled = False
        Me.CHK_Times_Me_FPA.Location = New System.Drawing.Point(187, 104)
        Me.CHK_Times_Me_FPA.Name = "CHK_Times_Me_FPA"
        Me.CHK_Times_Me_FPA.Properties.Caption = ""
        Me.CHK_Times_Me_FPA.Size = New System.Drawing.Size(17, 20)
        Me.CHK_Times_Me_FPA.TabIndex = 5
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(107, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(513, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'MEMO_Shmeiwseis
        '
        Me.MEMO_Shmeiwseis.Location = New System.Drawing.Point(187, 338)
        Me.MEMO_Shmeiwseis.Name = "MEMO_Shmeiwseis"
        Me.MEMO_Shmeiwseis.Properties.MaxLength = 250
        Me.MEMO_Shmeiwseis.Size = New System.Drawing.Size(434, 99)
        Me.MEMO_Shmeiwseis.TabIndex = 14
        '
        'LUE_Oxhma
        '
        Me.LUE_Oxhma.Location = New System.Drawing.Point(187, 260)
        Me.LUE_Oxhma.Name = "LUE_Oxhma"
        Me.LUE_Oxhma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Oxhma.Properties.NullText = "[Δεν έχετε επιλέξει Όχημα Αποστολής...]"
        Me.LUE_Oxhma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Oxhma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Oxhma.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Oxhma.TabIndex = 11
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(6, 215)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl12.TabIndex = 19
        Me.LabelControl12.Text = "Από:"
        '
        'LUE_Pros
        '
        Me.LUE_Pros.Location = New System.Drawing.Point(187, 234)
        Me.LUE_Pros.Name = "LUE_Pros"
        Me.LUE_Pros.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pros.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προορισμού...]"
        Me.LUE_Pros.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pros.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Pros.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Pros.TabIndex = 10
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(6, 241)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Προς:"
        '
        'LUE_Apo
        '
        Me.LUE_Apo.Location = New System.Drawing.Point(187, 208)
        Me.LUE_Apo.Name = "LUE_Apo"
        Me.LUE_Apo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apo.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προέλευσης...]"
        Me.LUE_Apo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Apo.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Apo.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Apo.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(6, 185)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl11.TabIndex = 19
        Me.LabelControl11.Text = "Σκοπός Διακίνησης:"
        '
        'LUE_Skopos_Diakinhshs
        '
        Me.LUE_Skopos_Diakinhshs.Location = New System.Drawing.Point(187, 182)
        Me.LUE_Skopos_Diakinhshs.Name = "LUE_Skopos_Diakinhshs"
        Me.LUE_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Skopos_Diakinhshs.Properties.NullText = "[Δεν έχετε επιλέξει Σκοπό Διακίνησης...]"
        Me.LUE_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Skopos_Diakinhshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Skopos_Diakinhshs.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Skopos_Diakinhshs.TabIndex = 8
        '
        'TXT_Skopos_Diakinhshs_kwd
        '
        Me.TXT_Skopos_Diakinhshs_kwd.Location = New System.Drawing.Point(122, 182)
        Me.TXT_Skopos_Diakinhshs_kwd.Name = "TXT_Skopos_Diakinhshs_kwd"
        Me.TXT_Skopos_Diakinhshs_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Skopos_Diakinhshs_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Skopos_Diakinhshs_kwd.Properties.ReadOnly = True
        Me.TXT_Skopos_Diakinhshs_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Skopos_Diakinhshs_kwd.TabIndex = 18
        Me.TXT_Skopos_Diakinhshs_kwd.TabStop = False
        '
        'LUE_Katastash
        '
        Me.LUE_Katastash.Location = New System.Drawing.Point(187, 156)
        Me.LUE_Katastash.Name = "LUE_Katastash"
        Me.LUE_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει Κατάσταση...]"
        Me.LUE_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Katastash.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Katastash.TabIndex = 7
        '
        'TXT_Apo_kwd
        '
        Me.TXT_Apo_kwd.Location = New System.Drawing.Point(122, 208)
        Me.TXT_Apo_kwd.Name = "TXT_Apo_kwd"
        Me.TXT_Apo_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apo_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apo_kwd.Properties.ReadOnly = True
        Me.TXT_Apo_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Apo_kwd.TabIndex = 18
        Me.TXT_Apo_kwd.TabStop = False
        '
        'LUE_Tropos_Eisprakshs
        '
        Me.LUE_Tropos_Eisprakshs.Location = New System.Drawing.Point(187, 130)
        Me.LUE_Tropos_Eisprakshs.Name = "LUE_Tropos_Eisprakshs"
        Me.LUE_Tropos_Eisprakshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tropos_Eisprakshs.Properties.NullText = "[Δεν έχετε επιλέξει Τρόπο Είσπραξης...]"
        Me.LUE_Tropos_Eisprakshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tropos_Eisprakshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tropos_Eisprakshs.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Tropos_Eisprakshs.TabIndex = 6
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Τρόπος Είσπραξης:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 263)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl14.TabIndex = 19
        Me.LabelControl14.Text = "Όχημα:"
        '
        'LUE_Parastatiko_Pistwshs
        '
        Me.LUE_Parastatiko_Pistwshs.Location = New System.Drawing.Point(187, 78)
        Me.LUE_Parastatiko_Pistwshs.Name = "LUE_Parastatiko_Pistwshs"
        Me.LUE_Parastatiko_Pistwshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Parastatiko_Pistwshs.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικο...]"
        Me.LUE_Parastatiko_Pistwshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Parastatiko_Pistwshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Parastatiko_Pistwshs.Size = New System.Drawing.Size(433, 20)
        Me.LUE_Parastatiko_Pistwshs.TabIndex = 4
        '
        'LUE_Parastatiko
        '
        Me.LUE_Parastatiko.Location = New System.Drawing.Point(187, 52)
        Me.LUE_Parastatiko.Name = "LUE_Parastatiko"
        Me.LUE_Parastatiko.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Parastatiko.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικο...]"
        Me.LUE_Parastatiko.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Parastatiko.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Parastatiko.Size = New System.Drawing.Size(433, 20)
        Me.LUE_Parastatiko.TabIndex = 3
        '
        'TXT_Pros_kwd
        '
        Me.TXT_Pros_kwd.Location = New System.Drawing.Point(122, 234)
        Me.TXT_Pros_kwd.Name = "TXT_Pros_kwd"
        Me.TXT_Pros_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pros_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pros_kwd.Properties.ReadOnly = True
        Me.TXT_Pros_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Pros_kwd.TabIndex = 18
        Me.TXT_Pros_kwd.TabStop = False
        '
        'LUE_Apothikh
        '
        Me.LUE_Apothikh.Location = New System.Drawing.Point(187, 312)
        Me.LUE_Apothikh.Name = "LUE_Apothikh"
        Me.LUE_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Κίνησης...]"
        Me.LUE_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Apothikh.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Apothikh.TabIndex = 13
        '
        'LabelControl45
        '
        Me.LabelControl45.ImageOptions.Image = CType(resources.GetObject("LabelControl45.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl45.Location = New System.Drawing.Point(625, 106)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε αν οι τιμές κατά την καταχώρηση παραγγελιών θα συμπεριλαμβάνουν [Φ" & _
    "ΠΑ].</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.LabelControl45.SuperTip = SuperToolTip1
        Me.LabelControl45.TabIndex = 999
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 107)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Τιμές με ΦΠΑ:"
        '
        'TXT_Oxhma_kwd
        '
        Me.TXT_Oxhma_kwd.Location = New System.Drawing.Point(122, 260)
        Me.TXT_Oxhma_kwd.Name = "TXT_Oxhma_kwd"
        Me.TXT_Oxhma_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Oxhma_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Oxhma_kwd.Properties.ReadOnly = True
        Me.TXT_Oxhma_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Oxhma_kwd.TabIndex = 18
        Me.TXT_Oxhma_kwd.TabStop = False
        '
        'LUE_Katasthma
        '
        Me.LUE_Katasthma.Location = New System.Drawing.Point(187, 286)
        Me.LUE_Katasthma.Name = "LUE_Katasthma"
        Me.LUE_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Κίνησης...]"
        Me.LUE_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Katasthma.Size = New System.Drawing.Size(434, 20)
        Me.LUE_Katasthma.TabIndex = 12
        '
        'LabelControl53
        '
        Me.LabelControl53.ImageOptions.Image = CType(resources.GetObject("LabelControl53.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl53.Location = New System.Drawing.Point(626, 340)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε αν χρειάζεστε [Σημειώσεις] να συμπληρώνονται αυτόματα κατά την κα" & _
    "ταχώρηση παραγγελιών και τιμολόγηση.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.LabelControl53.SuperTip = SuperToolTip2
        Me.LabelControl53.TabIndex = 999
        '
        'LabelControl52
        '
        Me.LabelControl52.ImageOptions.Image = CType(resources.GetObject("LabelControl52.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl52.Location = New System.Drawing.Point(626, 314)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε την Αποθήκη από την οποία θα γίνει η κίνηση είδους.</color>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.LabelControl52.SuperTip = SuperToolTip3
        Me.LabelControl52.TabIndex = 999
        '
        'TXT_Katasthma_kwd
        '
        Me.TXT_Katasthma_kwd.Location = New System.Drawing.Point(122, 286)
        Me.TXT_Katasthma_kwd.Name = "TXT_Katasthma_kwd"
        Me.TXT_Katasthma_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katasthma_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katasthma_kwd.Properties.ReadOnly = True
        Me.TXT_Katasthma_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Katasthma_kwd.TabIndex = 18
        Me.TXT_Katasthma_kwd.TabStop = False
        '
        'LabelControl51
        '
        Me.LabelControl51.ImageOptions.Image = CType(resources.GetObject("LabelControl51.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl51.Location = New System.Drawing.Point(626, 288)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε το κατάστημα από το οποίο θα γίνει η κίνηση είδους.</color>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.LabelControl51.SuperTip = SuperToolTip4
        Me.LabelControl51.TabIndex = 999
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(6, 159)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Κατάσταση:"
        '
        'LabelControl50
        '
        Me.LabelControl50.ImageOptions.Image = CType(resources.GetObject("LabelControl50.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl50.Location = New System.Drawing.Point(626, 262)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε το επιθυμητό ['Οχημα / Αριθμό Οχήματος] για την καταχώρηση παραγ" & _
    "γελιών και τιμολόγηση.</color>"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.LabelControl50.SuperTip = SuperToolTip5
        Me.LabelControl50.TabIndex = 999
        '
        'TXT_Apothikh_kwd
        '
        Me.TXT_Apothikh_kwd.Location = New System.Drawing.Point(122, 312)
        Me.TXT_Apothikh_kwd.Name = "TXT_Apothikh_kwd"
        Me.TXT_Apothikh_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apothikh_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apothikh_kwd.Properties.ReadOnly = True
        Me.TXT_Apothikh_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Apothikh_kwd.TabIndex = 18
        Me.TXT_Apothikh_kwd.TabStop = False
        '
        'LabelControl49
        '
        Me.LabelControl49.ImageOptions.Image = CType(resources.GetObject("LabelControl49.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl49.Location = New System.Drawing.Point(626, 236)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.LabelControl49.SuperTip = SuperToolTip6
        Me.LabelControl49.TabIndex = 999
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(113, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Παραστατικό Πίστωσης:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl5.TabIndex = 19
        Me.LabelControl5.Text = "Παραστατικό Χρέωσης:"
        '
        'LabelControl48
        '
        Me.LabelControl48.ImageOptions.Image = CType(resources.GetObject("LabelControl48.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl48.Location = New System.Drawing.Point(626, 210)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.LabelControl48.SuperTip = SuperToolTip7
        Me.LabelControl48.TabIndex = 999
        '
        'LabelControl47
        '
        Me.LabelControl47.ImageOptions.Image = CType(resources.GetObject("LabelControl47.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl47.Location = New System.Drawing.Point(626, 184)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε τον επιθυμητό [Σκοπό Διακίνησης] για την καταχώρηση παραγγελιών κα" & _
    "ι τιμολόγηση.</color>"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.LabelControl47.SuperTip = SuperToolTip8
        Me.LabelControl47.TabIndex = 999
        '
        'LabelControl46
        '
        Me.LabelControl46.ImageOptions.Image = CType(resources.GetObject("LabelControl46.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl46.Location = New System.Drawing.Point(626, 158)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε την επιθυμητή [Αρχική Κατάσταση] για την καταχώρηση παραγγελιών κ" & _
    "αι τιμολόγηση.</color>"
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.LabelControl46.SuperTip = SuperToolTip9
        Me.LabelControl46.TabIndex = 999
        '
        'TXT_Parastatiko_Pistwshs_Kwd
        '
        Me.TXT_Parastatiko_Pistwshs_Kwd.Location = New System.Drawing.Point(121, 78)
        Me.TXT_Parastatiko_Pistwshs_Kwd.Name = "TXT_Parastatiko_Pistwshs_Kwd"
        Me.TXT_Parastatiko_Pistwshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Parastatiko_Pistwshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Parastatiko_Pistwshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Parastatiko_Pistwshs_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Parastatiko_Pistwshs_Kwd.TabIndex = 18
        Me.TXT_Parastatiko_Pistwshs_Kwd.TabStop = False
        '
        'TXT_Parastatiko_Kwd
        '
        Me.TXT_Parastatiko_Kwd.Location = New System.Drawing.Point(121, 52)
        Me.TXT_Parastatiko_Kwd.Name = "TXT_Parastatiko_Kwd"
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Parastatiko_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Parastatiko_Kwd.TabStop = False
        '
        'LabelControl44
        '
        Me.LabelControl44.ImageOptions.Image = CType(resources.GetObject("LabelControl44.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl44.Location = New System.Drawing.Point(626, 132)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε τον επιθυμητό [Τρόπο Είσπραξης] για την καταχώρηση παραγγελιών κα" & _
    "ι τιμολόγηση.</color>"
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.LabelControl44.SuperTip = SuperToolTip10
        Me.LabelControl44.TabIndex = 999
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(6, 289)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl17.TabIndex = 19
        Me.LabelControl17.Text = "Κατάστημα Κίνησης:"
        '
        'LabelControl3
        '
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(625, 80)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε το επιθυμητό [Παραστατικό] για την καταχώρηση παραγγελιών και τιμο" & _
    "λόγηση κατά την διαδικασία πίστωσης.</color>"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.LabelControl3.SuperTip = SuperToolTip11
        Me.LabelControl3.TabIndex = 999
        '
        'LabelControl42
        '
        Me.LabelControl42.ImageOptions.Image = CType(resources.GetObject("LabelControl42.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl42.Location = New System.Drawing.Point(625, 54)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = "<color=Red>Καταχώρηση Παραγγελίας από Ανανέωση Συνδρομής</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color" & _
    "=Teal>Ορίστε το επιθυμητό [Παραστατικό] για την καταχώρηση παραγγελιών και τιμο" & _
    "λόγηση.</color>"
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.LabelControl42.SuperTip = SuperToolTip12
        Me.LabelControl42.TabIndex = 999
        '
        'TXT_Tropos_Eisprakshs_kwd
        '
        Me.TXT_Tropos_Eisprakshs_kwd.Location = New System.Drawing.Point(122, 130)
        Me.TXT_Tropos_Eisprakshs_kwd.Name = "TXT_Tropos_Eisprakshs_kwd"
        Me.TXT_Tropos_Eisprakshs_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tropos_Eisprakshs_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tropos_Eisprakshs_kwd.Properties.ReadOnly = True
        Me.TXT_Tropos_Eisprakshs_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tropos_Eisprakshs_kwd.TabIndex = 18
        Me.TXT_Tropos_Eisprakshs_kwd.TabStop = False
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(6, 315)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl18.TabIndex = 19
        Me.LabelControl18.Text = "Αποθήκη Κίνησης:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(6, 341)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl19.TabIndex = 19
        Me.LabelControl19.Text = "Σημειώσεις:"
        '
        'TXT_Katastash_kwd
        '
        Me.TXT_Katastash_kwd.Location = New System.Drawing.Point(122, 156)
        Me.TXT_Katastash_kwd.Name = "TXT_Katastash_kwd"
        Me.TXT_Katastash_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_kwd.Properties.ReadOnly = True
        Me.TXT_Katastash_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Katastash_kwd.TabIndex = 18
        Me.TXT_Katastash_kwd.TabStop = False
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
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 458)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(648, 34)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(498, 5)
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
        'Syndromes_Ananewsh_Paraggelies_Defaults
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(660, 498)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Syndromes_Ananewsh_Paraggelies_Defaults.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Syndromes_Ananewsh_Paraggelies_Defaults.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Syndromes_Ananewsh_Paraggelies_Defaults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προεπιλογές Παραγγελιών (Συνδομητικών Υπηρεσιών)"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHK_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MEMO_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Oxhma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Apo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Skopos_Diakinhshs_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Apo_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Parastatiko_Pistwshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pros_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Oxhma_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Apothikh_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Parastatiko_Pistwshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tropos_Eisprakshs_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katastash_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LUE_Parastatiko As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tropos_Eisprakshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Parastatiko_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Katastash As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tropos_Eisprakshs_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Oxhma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Pros As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Apo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Skopos_Diakinhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Katastash_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Oxhma_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pros_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Apo_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Skopos_Diakinhshs_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Apothikh_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Katasthma_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MEMO_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Times_Me_FPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Parastatiko_Pistwshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Parastatiko_Pistwshs_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class
