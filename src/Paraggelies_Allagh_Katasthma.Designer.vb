<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Paraggelies_Allagh_Katasthma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Allagh_Katasthma))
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Memo_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl()
        Me.Memo_Parathrhseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Hmeromhnia = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katastash = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Katastash_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Parastatiko = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Ypokatasthma = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Ypokatasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Apothikh_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Apothikh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Katasthma = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Katasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pwlhths = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pwlhths_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Skopos_Diakinhshs = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Skopos_Diakinhshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Layout_Restore = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Pros_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Nea_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Nea_Katastash_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Pros_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Pros_Apothikh_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pros_Katasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Parathrhseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Hmeromhnia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pwlhths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pwlhths_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.LUE_Pros_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Nea_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Nea_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pros_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pros_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pros_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LabelControl63)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Memo_Shmeiwseis)
        Me.GroupControl1.Controls.Add(Me.LabelControl64)
        Me.GroupControl1.Controls.Add(Me.Memo_Parathrhseis)
        Me.GroupControl1.Controls.Add(Me.LabelControl30)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Hmeromhnia)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.LabelControl33)
        Me.GroupControl1.Controls.Add(Me.LabelControl31)
        Me.GroupControl1.Controls.Add(Me.LabelControl29)
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash)
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko)
        Me.GroupControl1.Controls.Add(Me.TXT_Ypokatasthma)
        Me.GroupControl1.Controls.Add(Me.TXT_Ypokatasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Apothikh_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Apothikh)
        Me.GroupControl1.Controls.Add(Me.TXT_Katasthma)
        Me.GroupControl1.Controls.Add(Me.TXT_Katasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Pwlhths)
        Me.GroupControl1.Controls.Add(Me.TXT_Pwlhths_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Skopos_Diakinhshs)
        Me.GroupControl1.Controls.Add(Me.TXT_Skopos_Diakinhshs_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Pelaths)
        Me.GroupControl1.Controls.Add(Me.TXT_Pelaths_Kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl24)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1118, 272)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Στοιχεία Παραγγελίας"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl63
        '
        Me.LabelControl63.Appearance.Options.UseTextOptions = True
        Me.LabelControl63.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl63.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl63.Location = New System.Drawing.Point(570, 168)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(543, 13)
        Me.LabelControl63.TabIndex = 19
        Me.LabelControl63.Text = "Σημειώσεις Παραγγελίας"
        '
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(5, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1108, 5)
        Me.Label4.TabIndex = 1001
        '
        'Memo_Shmeiwseis
        '
        Me.Memo_Shmeiwseis.Location = New System.Drawing.Point(570, 187)
        Me.Memo_Shmeiwseis.Name = "Memo_Shmeiwseis"
        Me.Memo_Shmeiwseis.Properties.MaxLength = 2000
        Me.Memo_Shmeiwseis.Size = New System.Drawing.Size(543, 80)
        Me.Memo_Shmeiwseis.TabIndex = 2
        '
        'LabelControl64
        '
        Me.LabelControl64.Appearance.Options.UseTextOptions = True
        Me.LabelControl64.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl64.Location = New System.Drawing.Point(-3, 168)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(551, 13)
        Me.LabelControl64.TabIndex = 19
        Me.LabelControl64.Text = "Παρατηρήσεις Παραγγελίας"
        '
        'Memo_Parathrhseis
        '
        Me.Memo_Parathrhseis.Location = New System.Drawing.Point(6, 187)
        Me.Memo_Parathrhseis.Name = "Memo_Parathrhseis"
        Me.Memo_Parathrhseis.Properties.MaxLength = 2000
        Me.Memo_Parathrhseis.Size = New System.Drawing.Size(542, 80)
        Me.Memo_Parathrhseis.TabIndex = 1
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(570, 138)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl30.TabIndex = 19
        Me.LabelControl30.Text = "Αποθήκη Κίνησης:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Ημερομηνία:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'TXT_Hmeromhnia
        '
        Me.TXT_Hmeromhnia.EditValue = ""
        Me.TXT_Hmeromhnia.Location = New System.Drawing.Point(107, 55)
        Me.TXT_Hmeromhnia.Name = "TXT_Hmeromhnia"
        Me.TXT_Hmeromhnia.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Hmeromhnia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Hmeromhnia.Properties.NullText = "Νέος..."
        Me.TXT_Hmeromhnia.Properties.ReadOnly = True
        Me.TXT_Hmeromhnia.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Hmeromhnia.TabIndex = 2
        Me.TXT_Hmeromhnia.TabStop = False
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(107, 29)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwdikos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(572, 59)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl33.TabIndex = 19
        Me.LabelControl33.Text = "Πωλητής:"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(572, 32)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl31.TabIndex = 19
        Me.LabelControl31.Text = "Κατάσταση:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(570, 111)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl29.TabIndex = 19
        Me.LabelControl29.Text = "Κατάστημα Κίνησης:"
        '
        'TXT_Katastash
        '
        Me.TXT_Katastash.Location = New System.Drawing.Point(729, 29)
        Me.TXT_Katastash.Name = "TXT_Katastash"
        Me.TXT_Katastash.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash.Properties.ReadOnly = True
        Me.TXT_Katastash.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Katastash.TabIndex = 18
        Me.TXT_Katastash.TabStop = False
        '
        'TXT_Katastash_Kwd
        '
        Me.TXT_Katastash_Kwd.Location = New System.Drawing.Point(672, 29)
        Me.TXT_Katastash_Kwd.Name = "TXT_Katastash_Kwd"
        Me.TXT_Katastash_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_Kwd.Properties.ReadOnly = True
        Me.TXT_Katastash_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Katastash_Kwd.TabIndex = 18
        Me.TXT_Katastash_Kwd.TabStop = False
        '
        'TXT_Parastatiko_Kwd
        '
        Me.TXT_Parastatiko_Kwd.Location = New System.Drawing.Point(107, 133)
        Me.TXT_Parastatiko_Kwd.Name = "TXT_Parastatiko_Kwd"
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Parastatiko_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Parastatiko_Kwd.TabStop = False
        '
        'TXT_Parastatiko
        '
        Me.TXT_Parastatiko.Location = New System.Drawing.Point(164, 133)
        Me.TXT_Parastatiko.Name = "TXT_Parastatiko"
        Me.TXT_Parastatiko.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Parastatiko.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Parastatiko.Properties.ReadOnly = True
        Me.TXT_Parastatiko.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Parastatiko.TabIndex = 18
        Me.TXT_Parastatiko.TabStop = False
        '
        'TXT_Ypokatasthma
        '
        Me.TXT_Ypokatasthma.Location = New System.Drawing.Point(164, 107)
        Me.TXT_Ypokatasthma.Name = "TXT_Ypokatasthma"
        Me.TXT_Ypokatasthma.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Ypokatasthma.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Ypokatasthma.Properties.ReadOnly = True
        Me.TXT_Ypokatasthma.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Ypokatasthma.TabIndex = 18
        Me.TXT_Ypokatasthma.TabStop = False
        '
        'TXT_Ypokatasthma_Kwd
        '
        Me.TXT_Ypokatasthma_Kwd.Location = New System.Drawing.Point(107, 107)
        Me.TXT_Ypokatasthma_Kwd.Name = "TXT_Ypokatasthma_Kwd"
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Ypokatasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Ypokatasthma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Ypokatasthma_Kwd.TabIndex = 18
        Me.TXT_Ypokatasthma_Kwd.TabStop = False
        '
        'TXT_Apothikh_Kwd
        '
        Me.TXT_Apothikh_Kwd.Location = New System.Drawing.Point(672, 135)
        Me.TXT_Apothikh_Kwd.Name = "TXT_Apothikh_Kwd"
        Me.TXT_Apothikh_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apothikh_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apothikh_Kwd.Properties.ReadOnly = True
        Me.TXT_Apothikh_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Apothikh_Kwd.TabIndex = 18
        Me.TXT_Apothikh_Kwd.TabStop = False
        '
        'TXT_Apothikh
        '
        Me.TXT_Apothikh.Location = New System.Drawing.Point(729, 134)
        Me.TXT_Apothikh.Name = "TXT_Apothikh"
        Me.TXT_Apothikh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apothikh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apothikh.Properties.ReadOnly = True
        Me.TXT_Apothikh.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Apothikh.TabIndex = 18
        Me.TXT_Apothikh.TabStop = False
        '
        'TXT_Katasthma
        '
        Me.TXT_Katasthma.Location = New System.Drawing.Point(729, 108)
        Me.TXT_Katasthma.Name = "TXT_Katasthma"
        Me.TXT_Katasthma.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katasthma.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katasthma.Properties.ReadOnly = True
        Me.TXT_Katasthma.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Katasthma.TabIndex = 18
        Me.TXT_Katasthma.TabStop = False
        '
        'TXT_Katasthma_Kwd
        '
        Me.TXT_Katasthma_Kwd.Location = New System.Drawing.Point(672, 109)
        Me.TXT_Katasthma_Kwd.Name = "TXT_Katasthma_Kwd"
        Me.TXT_Katasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Katasthma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Katasthma_Kwd.TabIndex = 18
        Me.TXT_Katasthma_Kwd.TabStop = False
        '
        'TXT_Pwlhths
        '
        Me.TXT_Pwlhths.Location = New System.Drawing.Point(729, 56)
        Me.TXT_Pwlhths.Name = "TXT_Pwlhths"
        Me.TXT_Pwlhths.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pwlhths.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pwlhths.Properties.ReadOnly = True
        Me.TXT_Pwlhths.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Pwlhths.TabIndex = 18
        Me.TXT_Pwlhths.TabStop = False
        '
        'TXT_Pwlhths_Kwd
        '
        Me.TXT_Pwlhths_Kwd.Location = New System.Drawing.Point(672, 55)
        Me.TXT_Pwlhths_Kwd.Name = "TXT_Pwlhths_Kwd"
        Me.TXT_Pwlhths_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pwlhths_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pwlhths_Kwd.Properties.ReadOnly = True
        Me.TXT_Pwlhths_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pwlhths_Kwd.TabIndex = 18
        Me.TXT_Pwlhths_Kwd.TabStop = False
        '
        'TXT_Skopos_Diakinhshs
        '
        Me.TXT_Skopos_Diakinhshs.Location = New System.Drawing.Point(729, 82)
        Me.TXT_Skopos_Diakinhshs.Name = "TXT_Skopos_Diakinhshs"
        Me.TXT_Skopos_Diakinhshs.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Skopos_Diakinhshs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Skopos_Diakinhshs.Properties.ReadOnly = True
        Me.TXT_Skopos_Diakinhshs.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Skopos_Diakinhshs.TabIndex = 18
        Me.TXT_Skopos_Diakinhshs.TabStop = False
        '
        'TXT_Skopos_Diakinhshs_Kwd
        '
        Me.TXT_Skopos_Diakinhshs_Kwd.Location = New System.Drawing.Point(672, 81)
        Me.TXT_Skopos_Diakinhshs_Kwd.Name = "TXT_Skopos_Diakinhshs_Kwd"
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Skopos_Diakinhshs_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Skopos_Diakinhshs_Kwd.TabIndex = 18
        Me.TXT_Skopos_Diakinhshs_Kwd.TabStop = False
        '
        'TXT_Pelaths
        '
        Me.TXT_Pelaths.Location = New System.Drawing.Point(164, 81)
        Me.TXT_Pelaths.Name = "TXT_Pelaths"
        Me.TXT_Pelaths.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pelaths.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pelaths.Properties.ReadOnly = True
        Me.TXT_Pelaths.Size = New System.Drawing.Size(384, 20)
        Me.TXT_Pelaths.TabIndex = 3
        Me.TXT_Pelaths.TabStop = False
        '
        'TXT_Pelaths_Kwd
        '
        Me.TXT_Pelaths_Kwd.Location = New System.Drawing.Point(107, 81)
        Me.TXT_Pelaths_Kwd.Name = "TXT_Pelaths_Kwd"
        Me.TXT_Pelaths_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pelaths_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pelaths_Kwd.Properties.ReadOnly = True
        Me.TXT_Pelaths_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pelaths_Kwd.TabIndex = 18
        Me.TXT_Pelaths_Kwd.TabStop = False
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(572, 84)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl24.TabIndex = 19
        Me.LabelControl24.Text = "Σκοπός Διακίνησης:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(5, 136)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl20.TabIndex = 19
        Me.LabelControl20.Text = "Παραστατικό:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 110)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "Υποκατάστημα:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 86)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Πελάτης:"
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
        'LabelControl16
        '
        Me.LabelControl16.ImageOptions.Image = CType(resources.GetObject("LabelControl16.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl16.Location = New System.Drawing.Point(553, 83)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.LabelControl16.SuperTip = SuperToolTip1
        Me.LabelControl16.TabIndex = 999
        Me.LabelControl16.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl46
        '
        Me.LabelControl46.ImageOptions.Image = CType(resources.GetObject("LabelControl46.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl46.Location = New System.Drawing.Point(553, 57)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.LabelControl46.SuperTip = SuperToolTip2
        Me.LabelControl46.TabIndex = 999
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(553, 31)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.LabelControl15.SuperTip = SuperToolTip3
        Me.LabelControl15.TabIndex = 999
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 751)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1118, 34)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(968, 5)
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
        'Grid_List
        '
        Me.Grid_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_List.Location = New System.Drawing.Point(6, 55)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1107, 286)
        Me.Grid_List.TabIndex = 1
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.BTN_Layout_Restore)
        Me.GroupControl2.Controls.Add(Me.Grid_List)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 284)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1118, 346)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Λίστα Ειδών Παραγγελίας"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Layout_Restore.Appearance.Options.UseBackColor = True
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Layout_Restore.Location = New System.Drawing.Point(6, 26)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        Me.BTN_Layout_Restore.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip4
        Me.BTN_Layout_Restore.TabIndex = 2
        Me.BTN_Layout_Restore.TabStop = False
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.GroupControl4.Controls.Add(Me.LabelControl16)
        Me.GroupControl4.Controls.Add(Me.LabelControl5)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Controls.Add(Me.LUE_Pros_Katasthma)
        Me.GroupControl4.Controls.Add(Me.LUE_Nea_Katastash)
        Me.GroupControl4.Controls.Add(Me.TXT_Nea_Katastash_Kwd)
        Me.GroupControl4.Controls.Add(Me.LUE_Pros_Apothikh)
        Me.GroupControl4.Controls.Add(Me.TXT_Pros_Apothikh_Kwd)
        Me.GroupControl4.Controls.Add(Me.TXT_Pros_Katasthma_Kwd)
        Me.GroupControl4.Controls.Add(Me.LabelControl15)
        Me.GroupControl4.Controls.Add(Me.LabelControl46)
        Me.GroupControl4.Location = New System.Drawing.Point(6, 636)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(1118, 109)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Επιλογές Διακίνησης"
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 84)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Νέα Κατάσταση:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Προς Αποθήκη:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Προς Κατάστημα:"
        '
        'LUE_Pros_Katasthma
        '
        Me.LUE_Pros_Katasthma.Location = New System.Drawing.Point(164, 29)
        Me.LUE_Pros_Katasthma.Name = "LUE_Pros_Katasthma"
        Me.LUE_Pros_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pros_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Αποστολής...]"
        Me.LUE_Pros_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pros_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Pros_Katasthma.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Pros_Katasthma.TabIndex = 1
        '
        'LUE_Nea_Katastash
        '
        Me.LUE_Nea_Katastash.Location = New System.Drawing.Point(164, 81)
        Me.LUE_Nea_Katastash.Name = "LUE_Nea_Katastash"
        Me.LUE_Nea_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Nea_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει νέα Κατάσταση Παραγγελίας...]"
        Me.LUE_Nea_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Nea_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Nea_Katastash.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Nea_Katastash.TabIndex = 3
        '
        'TXT_Nea_Katastash_Kwd
        '
        Me.TXT_Nea_Katastash_Kwd.Location = New System.Drawing.Point(107, 81)
        Me.TXT_Nea_Katastash_Kwd.Name = "TXT_Nea_Katastash_Kwd"
        Me.TXT_Nea_Katastash_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Nea_Katastash_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Nea_Katastash_Kwd.Properties.ReadOnly = True
        Me.TXT_Nea_Katastash_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Nea_Katastash_Kwd.TabIndex = 18
        Me.TXT_Nea_Katastash_Kwd.TabStop = False
        '
        'LUE_Pros_Apothikh
        '
        Me.LUE_Pros_Apothikh.Location = New System.Drawing.Point(164, 55)
        Me.LUE_Pros_Apothikh.Name = "LUE_Pros_Apothikh"
        Me.LUE_Pros_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pros_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Αποστολής...]"
        Me.LUE_Pros_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pros_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Pros_Apothikh.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Pros_Apothikh.TabIndex = 2
        '
        'TXT_Pros_Apothikh_Kwd
        '
        Me.TXT_Pros_Apothikh_Kwd.Location = New System.Drawing.Point(107, 55)
        Me.TXT_Pros_Apothikh_Kwd.Name = "TXT_Pros_Apothikh_Kwd"
        Me.TXT_Pros_Apothikh_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pros_Apothikh_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pros_Apothikh_Kwd.Properties.ReadOnly = True
        Me.TXT_Pros_Apothikh_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pros_Apothikh_Kwd.TabIndex = 18
        Me.TXT_Pros_Apothikh_Kwd.TabStop = False
        '
        'TXT_Pros_Katasthma_Kwd
        '
        Me.TXT_Pros_Katasthma_Kwd.Location = New System.Drawing.Point(107, 29)
        Me.TXT_Pros_Katasthma_Kwd.Name = "TXT_Pros_Katasthma_Kwd"
        Me.TXT_Pros_Katasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pros_Katasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pros_Katasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Pros_Katasthma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pros_Katasthma_Kwd.TabIndex = 18
        Me.TXT_Pros_Katasthma_Kwd.TabStop = False
        '
        'Paraggelies_Allagh_Katasthma
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1130, 790)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = My.Resources.arrangegroups_16x16
        Me.IconOptions.LargeImage = CType(resources.GetObject("Paraggelies_Allagh_Katasthma.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Paraggelies_Allagh_Katasthma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Διακίνηση Μεταξύ Καταστημάτων / Αποθηκών"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Parathrhseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Hmeromhnia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pwlhths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pwlhths_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pelaths_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.LUE_Pros_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Nea_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Nea_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pros_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pros_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Pros_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Parastatiko_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Ypokatasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pelaths_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Katastash_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Skopos_Diakinhshs_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Katasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pwlhths_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Memo_Parathrhseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Memo_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Pros_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Pros_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Ypokatasthma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pelaths As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Katastash As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Parastatiko As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Katasthma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pwlhths As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Skopos_Diakinhshs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pros_Apothikh_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pros_Katasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Nea_Katastash As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Nea_Katastash_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Hmeromhnia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Apothikh_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Apothikh As DevExpress.XtraEditors.TextEdit
End Class
