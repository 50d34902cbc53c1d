<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Misthodosia_Add_Edit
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
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Misthodosia_Add_Edit))
        Me.GroupControl_Stoixeia_Kinhshs = New DevExpress.XtraEditors.GroupControl()
        Me.LAB_FMY = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Asfaleia_Kai_FMY = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Paroxes_Kai_Misthos = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Refresh_Values = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_Ergazomenos_ID = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh3 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh1 = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Asfaleia = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Paroxes = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Misthos = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Ergazomenoi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Combo_Typos = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_Month = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Spin_Year = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_FMY = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_EFKA = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Asfaleia_Ergodoth = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Asfaleia_Ergazomenou = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Misthos = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Paroxh1 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Paroxh2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Paroxh3 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Bonus = New DevExpress.XtraEditors.SpinEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl_Stoixeia_Kinhshs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Stoixeia_Kinhshs.SuspendLayout()
        CType(Me.TXT_Ergazomenos_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Ergazomenoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Typos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Month.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Year.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_FMY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_EFKA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Asfaleia_Ergodoth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Asfaleia_Ergazomenou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Misthos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Bonus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl_Stoixeia_Kinhshs
        '
        Me.GroupControl_Stoixeia_Kinhshs.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl_Stoixeia_Kinhshs.Appearance.Options.UseBorderColor = True
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_FMY)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_Asfaleia_Kai_FMY)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_Paroxes_Kai_Misthos)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.BTN_Refresh_Values)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.TXT_Ergazomenos_ID)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Label2)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Label1)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl12)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl11)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl13)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl10)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl9)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl8)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl7)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl6)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Lab_Paroxh3)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Lab_Paroxh2)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl2)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl4)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl3)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl1)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LabelControl5)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Lab_Paroxh1)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_Asfaleia)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_Paroxes)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LAB_Misthos)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.LUE_Ergazomenoi)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Combo_Typos)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Combo_Month)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Year)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Synolo)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_FMY)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.SPIN_EFKA)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Asfaleia_Ergodoth)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Asfaleia_Ergazomenou)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Misthos)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.SPIN_Paroxh1)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.SPIN_Paroxh2)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.SPIN_Paroxh3)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Spin_Bonus)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl_Stoixeia_Kinhshs.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl_Stoixeia_Kinhshs.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl_Stoixeia_Kinhshs.Name = "GroupControl_Stoixeia_Kinhshs"
        Me.GroupControl_Stoixeia_Kinhshs.Size = New System.Drawing.Size(419, 513)
        Me.GroupControl_Stoixeia_Kinhshs.TabIndex = 42
        Me.GroupControl_Stoixeia_Kinhshs.Text = "Στοιχεία Κίνησης"
        '
        'LAB_FMY
        '
        Me.LAB_FMY.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LAB_FMY.Appearance.Options.UseBackColor = True
        Me.LAB_FMY.Appearance.Options.UseTextOptions = True
        Me.LAB_FMY.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_FMY.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_FMY.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_FMY.Location = New System.Drawing.Point(247, 349)
        Me.LAB_FMY.Name = "LAB_FMY"
        Me.LAB_FMY.Size = New System.Drawing.Size(66, 20)
        Me.LAB_FMY.TabIndex = 22
        Me.LAB_FMY.Text = "0,00 €"
        Me.LAB_FMY.UseMnemonic = False
        '
        'LAB_Asfaleia_Kai_FMY
        '
        Me.LAB_Asfaleia_Kai_FMY.Appearance.Options.UseTextOptions = True
        Me.LAB_Asfaleia_Kai_FMY.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Asfaleia_Kai_FMY.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Asfaleia_Kai_FMY.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_Asfaleia_Kai_FMY.Location = New System.Drawing.Point(175, 271)
        Me.LAB_Asfaleia_Kai_FMY.Name = "LAB_Asfaleia_Kai_FMY"
        Me.LAB_Asfaleia_Kai_FMY.Size = New System.Drawing.Size(66, 98)
        Me.LAB_Asfaleia_Kai_FMY.TabIndex = 21
        Me.LAB_Asfaleia_Kai_FMY.Text = "0,00 €"
        Me.LAB_Asfaleia_Kai_FMY.UseMnemonic = False
        '
        'LAB_Paroxes_Kai_Misthos
        '
        Me.LAB_Paroxes_Kai_Misthos.Appearance.Options.UseTextOptions = True
        Me.LAB_Paroxes_Kai_Misthos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Paroxes_Kai_Misthos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Paroxes_Kai_Misthos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_Paroxes_Kai_Misthos.Location = New System.Drawing.Point(175, 141)
        Me.LAB_Paroxes_Kai_Misthos.Name = "LAB_Paroxes_Kai_Misthos"
        Me.LAB_Paroxes_Kai_Misthos.Size = New System.Drawing.Size(66, 124)
        Me.LAB_Paroxes_Kai_Misthos.TabIndex = 15
        Me.LAB_Paroxes_Kai_Misthos.Text = "0,00 €"
        Me.LAB_Paroxes_Kai_Misthos.UseMnemonic = False
        '
        'BTN_Refresh_Values
        '
        Me.BTN_Refresh_Values.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.refreshallpivottable_16x16
        Me.BTN_Refresh_Values.Location = New System.Drawing.Point(220, 388)
        Me.BTN_Refresh_Values.Name = "BTN_Refresh_Values"
        Me.BTN_Refresh_Values.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Refresh_Values.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Refresh_Values.Size = New System.Drawing.Size(21, 21)
        ToolTipItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem2.Text = "Αναζήτηση τιμών από τις προεπιλεγμένες τιμές μισθοδοσίας του εργαζόμενου και υπολο" &
    "γισμός συνόλων"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.BTN_Refresh_Values.SuperTip = SuperToolTip2
        Me.BTN_Refresh_Values.TabIndex = 20
        Me.BTN_Refresh_Values.TabStop = False
        Me.BTN_Refresh_Values.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Refresh_Values.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'TXT_Ergazomenos_ID
        '
        Me.TXT_Ergazomenos_ID.Enabled = False
        Me.TXT_Ergazomenos_ID.Location = New System.Drawing.Point(97, 104)
        Me.TXT_Ergazomenos_ID.Name = "TXT_Ergazomenos_ID"
        Me.TXT_Ergazomenos_ID.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Ergazomenos_ID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Ergazomenos_ID.Properties.ReadOnly = True
        Me.TXT_Ergazomenos_ID.Size = New System.Drawing.Size(33, 20)
        Me.TXT_Ergazomenos_ID.TabIndex = 19
        Me.TXT_Ergazomenos_ID.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(5, 378)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(409, 4)
        Me.Label2.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(5, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(409, 4)
        Me.Label1.TabIndex = 18
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 417)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl12.TabIndex = 17
        Me.LabelControl12.Text = "Παρατηρήσεις :"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 392)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl11.TabIndex = 17
        Me.LabelControl11.Text = "Σύνολο :"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 353)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl13.TabIndex = 17
        Me.LabelControl13.Text = "Φ.Μ.Υ :"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 327)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl10.TabIndex = 17
        Me.LabelControl10.Text = "Ε.Φ.Κ.Α :"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 301)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Ι.Κ.Α (Ποσό Εργοδότη) :"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 275)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl8.TabIndex = 17
        Me.LabelControl8.Text = "Ι.Κ.Α (Ποσό Εργαζόμενου) :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 249)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "Μισθός :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 223)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Bonus :"
        '
        'Lab_Paroxh3
        '
        Me.Lab_Paroxh3.Location = New System.Drawing.Point(5, 197)
        Me.Lab_Paroxh3.Name = "Lab_Paroxh3"
        Me.Lab_Paroxh3.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh3.TabIndex = 17
        Me.Lab_Paroxh3.Text = "Παροχή 3:"
        '
        'Lab_Paroxh2
        '
        Me.Lab_Paroxh2.Location = New System.Drawing.Point(5, 171)
        Me.Lab_Paroxh2.Name = "Lab_Paroxh2"
        Me.Lab_Paroxh2.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh2.TabIndex = 17
        Me.Lab_Paroxh2.Text = "Παροχή 2:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Κωδικός Κίνησης :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl4.TabIndex = 16
        Me.LabelControl4.Text = "Εργαζόμενος :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl3.TabIndex = 16
        Me.LabelControl3.Text = "Τύπος :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "Έτος / Μήνας :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(253, 55)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "/"
        '
        'Lab_Paroxh1
        '
        Me.Lab_Paroxh1.Location = New System.Drawing.Point(5, 145)
        Me.Lab_Paroxh1.Name = "Lab_Paroxh1"
        Me.Lab_Paroxh1.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh1.TabIndex = 16
        Me.Lab_Paroxh1.Text = "Παροχή 1:"
        '
        'LAB_Asfaleia
        '
        Me.LAB_Asfaleia.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB_Asfaleia.Appearance.Options.UseBackColor = True
        Me.LAB_Asfaleia.Appearance.Options.UseTextOptions = True
        Me.LAB_Asfaleia.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Asfaleia.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Asfaleia.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_Asfaleia.Location = New System.Drawing.Point(247, 271)
        Me.LAB_Asfaleia.Name = "LAB_Asfaleia"
        Me.LAB_Asfaleia.Size = New System.Drawing.Size(66, 72)
        Me.LAB_Asfaleia.TabIndex = 15
        Me.LAB_Asfaleia.Text = "0,00 €"
        Me.LAB_Asfaleia.UseMnemonic = False
        '
        'LAB_Paroxes
        '
        Me.LAB_Paroxes.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_Paroxes.Appearance.Options.UseBackColor = True
        Me.LAB_Paroxes.Appearance.Options.UseTextOptions = True
        Me.LAB_Paroxes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Paroxes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Paroxes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_Paroxes.Location = New System.Drawing.Point(247, 141)
        Me.LAB_Paroxes.Name = "LAB_Paroxes"
        Me.LAB_Paroxes.Size = New System.Drawing.Size(66, 73)
        Me.LAB_Paroxes.TabIndex = 15
        Me.LAB_Paroxes.Text = "0,00 €"
        Me.LAB_Paroxes.UseMnemonic = False
        '
        'LAB_Misthos
        '
        Me.LAB_Misthos.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB_Misthos.Appearance.Options.UseBackColor = True
        Me.LAB_Misthos.Appearance.Options.UseTextOptions = True
        Me.LAB_Misthos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Misthos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Misthos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LAB_Misthos.Location = New System.Drawing.Point(247, 220)
        Me.LAB_Misthos.Name = "LAB_Misthos"
        Me.LAB_Misthos.Size = New System.Drawing.Size(66, 45)
        Me.LAB_Misthos.TabIndex = 15
        Me.LAB_Misthos.Text = "0,00 €"
        Me.LAB_Misthos.UseMnemonic = False
        '
        'LUE_Ergazomenoi
        '
        Me.LUE_Ergazomenoi.Location = New System.Drawing.Point(136, 104)
        Me.LUE_Ergazomenoi.Name = "LUE_Ergazomenoi"
        Me.LUE_Ergazomenoi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Ergazomenoi.Properties.NullText = "Δεν έχετε επιλέξει Εργαζόμενο..."
        Me.LUE_Ergazomenoi.Properties.NullValuePrompt = "Δεν έχετε επιλέξει Εργαζόμενο..."
        Me.LUE_Ergazomenoi.Size = New System.Drawing.Size(278, 20)
        Me.LUE_Ergazomenoi.TabIndex = 4
        '
        'Combo_Typos
        '
        Me.Combo_Typos.EditValue = ""
        Me.Combo_Typos.Location = New System.Drawing.Point(97, 78)
        Me.Combo_Typos.Name = "Combo_Typos"
        Me.Combo_Typos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Typos.Properties.Items.AddRange(New Object() {"Μισθοδοσία", "Δώρο Χριστουγέννων", "Δώρο Πάσχα", "Επίδομα Αδείας", "Bonus"})
        Me.Combo_Typos.Properties.NullText = "Δεν έχετε επιλέξει Τύπο..."
        Me.Combo_Typos.Properties.NullValuePrompt = "Δεν έχετε επιλέξει Τύπο..."
        Me.Combo_Typos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Typos.Size = New System.Drawing.Size(317, 20)
        Me.Combo_Typos.TabIndex = 3
        '
        'Combo_Month
        '
        Me.Combo_Month.EditValue = ""
        Me.Combo_Month.Location = New System.Drawing.Point(264, 52)
        Me.Combo_Month.Name = "Combo_Month"
        Me.Combo_Month.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Month.Properties.NullText = "Δεν έχετε επιλέξει Μήνα..."
        Me.Combo_Month.Properties.NullValuePrompt = "Δεν έχετε επιλέξει Μήνα..."
        Me.Combo_Month.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Month.Size = New System.Drawing.Size(150, 20)
        Me.Combo_Month.TabIndex = 2
        '
        'Spin_Year
        '
        Me.Spin_Year.EditValue = New Decimal(New Integer() {2020, 0, 0, 0})
        Me.Spin_Year.Location = New System.Drawing.Point(97, 52)
        Me.Spin_Year.Name = "Spin_Year"
        Me.Spin_Year.Properties.Appearance.Options.UseTextOptions = True
        Me.Spin_Year.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Spin_Year.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Year.Properties.DisplayFormat.FormatString = "f0"
        Me.Spin_Year.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Year.Properties.EditFormat.FormatString = "f0"
        Me.Spin_Year.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Year.Properties.MaskSettings.Set("mask", "f0")
        Me.Spin_Year.Properties.MaxValue = New Decimal(New Integer() {2080, 0, 0, 0})
        Me.Spin_Year.Properties.MinValue = New Decimal(New Integer() {2020, 0, 0, 0})
        Me.Spin_Year.Size = New System.Drawing.Size(150, 20)
        Me.Spin_Year.TabIndex = 1
        '
        'Spin_Synolo
        '
        Me.Spin_Synolo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo.Location = New System.Drawing.Point(247, 389)
        Me.Spin_Synolo.Name = "Spin_Synolo"
        Me.Spin_Synolo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Spin_Synolo.Properties.Appearance.Options.UseFont = True
        Me.Spin_Synolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo.Properties.ReadOnly = True
        Me.Spin_Synolo.Size = New System.Drawing.Size(167, 20)
        Me.Spin_Synolo.TabIndex = 5
        Me.Spin_Synolo.TabStop = False
        '
        'Spin_FMY
        '
        Me.Spin_FMY.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_FMY.Location = New System.Drawing.Point(319, 350)
        Me.Spin_FMY.Name = "Spin_FMY"
        Me.Spin_FMY.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Spin_FMY.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_FMY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_FMY.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_FMY.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_FMY.Properties.EditFormat.FormatString = "c2"
        Me.Spin_FMY.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_FMY.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_FMY.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_FMY.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_FMY.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_FMY.Size = New System.Drawing.Size(95, 20)
        Me.Spin_FMY.TabIndex = 12
        '
        'SPIN_EFKA
        '
        Me.SPIN_EFKA.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_EFKA.Location = New System.Drawing.Point(319, 324)
        Me.SPIN_EFKA.Name = "SPIN_EFKA"
        Me.SPIN_EFKA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SPIN_EFKA.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_EFKA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_EFKA.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_EFKA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_EFKA.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_EFKA.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_EFKA.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_EFKA.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_EFKA.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_EFKA.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.SPIN_EFKA.Size = New System.Drawing.Size(95, 20)
        Me.SPIN_EFKA.TabIndex = 11
        '
        'Spin_Asfaleia_Ergodoth
        '
        Me.Spin_Asfaleia_Ergodoth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Asfaleia_Ergodoth.Location = New System.Drawing.Point(319, 298)
        Me.Spin_Asfaleia_Ergodoth.Name = "Spin_Asfaleia_Ergodoth"
        Me.Spin_Asfaleia_Ergodoth.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Asfaleia_Ergodoth.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Asfaleia_Ergodoth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Asfaleia_Ergodoth.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Asfaleia_Ergodoth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Asfaleia_Ergodoth.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Asfaleia_Ergodoth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Asfaleia_Ergodoth.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Asfaleia_Ergodoth.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Asfaleia_Ergodoth.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Asfaleia_Ergodoth.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_Asfaleia_Ergodoth.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Asfaleia_Ergodoth.TabIndex = 11
        '
        'Spin_Asfaleia_Ergazomenou
        '
        Me.Spin_Asfaleia_Ergazomenou.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Asfaleia_Ergazomenou.Location = New System.Drawing.Point(319, 272)
        Me.Spin_Asfaleia_Ergazomenou.Name = "Spin_Asfaleia_Ergazomenou"
        Me.Spin_Asfaleia_Ergazomenou.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Asfaleia_Ergazomenou.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Asfaleia_Ergazomenou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Asfaleia_Ergazomenou.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Asfaleia_Ergazomenou.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Asfaleia_Ergazomenou.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Asfaleia_Ergazomenou.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Asfaleia_Ergazomenou.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Asfaleia_Ergazomenou.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Asfaleia_Ergazomenou.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Asfaleia_Ergazomenou.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_Asfaleia_Ergazomenou.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Asfaleia_Ergazomenou.TabIndex = 10
        '
        'Spin_Misthos
        '
        Me.Spin_Misthos.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Misthos.Location = New System.Drawing.Point(319, 246)
        Me.Spin_Misthos.Name = "Spin_Misthos"
        Me.Spin_Misthos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Misthos.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Misthos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Misthos.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Misthos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Misthos.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Misthos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Misthos.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Misthos.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Misthos.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Misthos.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_Misthos.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Misthos.TabIndex = 9
        '
        'SPIN_Paroxh1
        '
        Me.SPIN_Paroxh1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Paroxh1.Location = New System.Drawing.Point(319, 142)
        Me.SPIN_Paroxh1.Name = "SPIN_Paroxh1"
        Me.SPIN_Paroxh1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SPIN_Paroxh1.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_Paroxh1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Paroxh1.Properties.DisplayFormat.FormatString = "c"
        Me.SPIN_Paroxh1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh1.Properties.EditFormat.FormatString = "c"
        Me.SPIN_Paroxh1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh1.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Paroxh1.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_Paroxh1.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Paroxh1.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.SPIN_Paroxh1.Size = New System.Drawing.Size(95, 20)
        Me.SPIN_Paroxh1.TabIndex = 5
        '
        'SPIN_Paroxh2
        '
        Me.SPIN_Paroxh2.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Paroxh2.Location = New System.Drawing.Point(319, 168)
        Me.SPIN_Paroxh2.Name = "SPIN_Paroxh2"
        Me.SPIN_Paroxh2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SPIN_Paroxh2.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_Paroxh2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Paroxh2.Properties.DisplayFormat.FormatString = "c"
        Me.SPIN_Paroxh2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh2.Properties.EditFormat.FormatString = "c"
        Me.SPIN_Paroxh2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh2.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Paroxh2.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_Paroxh2.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Paroxh2.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.SPIN_Paroxh2.Size = New System.Drawing.Size(95, 20)
        Me.SPIN_Paroxh2.TabIndex = 6
        '
        'SPIN_Paroxh3
        '
        Me.SPIN_Paroxh3.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Paroxh3.Location = New System.Drawing.Point(319, 194)
        Me.SPIN_Paroxh3.Name = "SPIN_Paroxh3"
        Me.SPIN_Paroxh3.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SPIN_Paroxh3.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_Paroxh3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Paroxh3.Properties.DisplayFormat.FormatString = "c"
        Me.SPIN_Paroxh3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh3.Properties.EditFormat.FormatString = "c"
        Me.SPIN_Paroxh3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Paroxh3.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Paroxh3.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_Paroxh3.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Paroxh3.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.SPIN_Paroxh3.Size = New System.Drawing.Size(95, 20)
        Me.SPIN_Paroxh3.TabIndex = 7
        '
        'Spin_Bonus
        '
        Me.Spin_Bonus.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Bonus.Location = New System.Drawing.Point(319, 220)
        Me.Spin_Bonus.Name = "Spin_Bonus"
        Me.Spin_Bonus.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Bonus.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Bonus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Bonus.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Bonus.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Bonus.Properties.EditFormat.FormatString = "c"
        Me.Spin_Bonus.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Bonus.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Bonus.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Bonus.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Bonus.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_Bonus.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Bonus.TabIndex = 8
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.Location = New System.Drawing.Point(97, 416)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 1000
        Me.Memo_Sxolia.Size = New System.Drawing.Size(317, 92)
        Me.Memo_Sxolia.TabIndex = 14
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(97, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(317, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 525)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(419, 34)
        Me.Group_OK_Cancel.TabIndex = 45
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(269, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 16
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 15
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Misthodosia_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(432, 564)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl_Stoixeia_Kinhshs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.Pay_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Misthodosia_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Misthodosia_Add_Edit"
        CType(Me.GroupControl_Stoixeia_Kinhshs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Stoixeia_Kinhshs.ResumeLayout(False)
        Me.GroupControl_Stoixeia_Kinhshs.PerformLayout()
        CType(Me.TXT_Ergazomenos_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Ergazomenoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Typos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Month.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Year.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_FMY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_EFKA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Asfaleia_Ergodoth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Asfaleia_Ergazomenou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Misthos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Bonus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl_Stoixeia_Kinhshs As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Memo_Sxolia As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Spin_Bonus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Spin_Year As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Combo_Month As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Spin_Synolo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Asfaleia_Ergazomenou As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Misthos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Combo_Typos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LUE_Ergazomenoi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Spin_Asfaleia_Ergodoth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_FMY As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LAB_Asfaleia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Misthos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Paroxh1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Paroxh2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Paroxh3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Paroxes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Ergazomenos_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Refresh_Values As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LAB_Paroxes_Kai_Misthos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_EFKA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LAB_Asfaleia_Kai_FMY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_FMY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
End Class
