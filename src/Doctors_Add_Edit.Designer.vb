<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Doctors_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Doctors_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Taxis = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Katasthmata = New DevExpress.XtraEditors.LookUpEdit()
        Me.Memo_Info = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_Polh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Perioxh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_TK = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Dieythinsh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Thl1 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kin1 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kin2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Thl2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Email1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXT_Eidikothta = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Diakritiko = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Onoma = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXT_Epwnymo = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_AFM = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Info.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Polh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Perioxh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_TK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Dieythinsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kin1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kin2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Thl2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Email1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidikothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Diakritiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.SimpleButton1)
        Me.GroupControl1.Controls.Add(Me.BTN_Check_Taxis)
        Me.GroupControl1.Controls.Add(Me.LUE_Katasthmata)
        Me.GroupControl1.Controls.Add(Me.Memo_Info)
        Me.GroupControl1.Controls.Add(Me.TXT_Polh)
        Me.GroupControl1.Controls.Add(Me.TXT_Perioxh)
        Me.GroupControl1.Controls.Add(Me.TXT_TK)
        Me.GroupControl1.Controls.Add(Me.TXT_Dieythinsh)
        Me.GroupControl1.Controls.Add(Me.TXT_Thl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kin1)
        Me.GroupControl1.Controls.Add(Me.TXT_Email2)
        Me.GroupControl1.Controls.Add(Me.TXT_Kin2)
        Me.GroupControl1.Controls.Add(Me.TXT_Thl2)
        Me.GroupControl1.Controls.Add(Me.TXT_Email1)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.TXT_Eidikothta)
        Me.GroupControl1.Controls.Add(Me.TXT_Diakritiko)
        Me.GroupControl1.Controls.Add(Me.TXT_Onoma)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.GroupControl1.Controls.Add(Me.TXT_Epwnymo)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.TXT_AFM)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(862, 286)
        Me.GroupControl1.TabIndex = 42
        Me.GroupControl1.Text = "Στοιχεία"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton1.Location = New System.Drawing.Point(836, 104)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.SimpleButton1.Size = New System.Drawing.Size(21, 21)
        Me.SimpleButton1.TabIndex = 13
        Me.SimpleButton1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.SimpleButton1.ToolTipTitle = "Προβολή σε Google Maps"
        '
        'BTN_Check_Taxis
        '
        Me.BTN_Check_Taxis.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Check_Taxis.Appearance.Options.UseBackColor = True
        Me.BTN_Check_Taxis.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Taxis.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Taxis.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTN_Check_Taxis.Location = New System.Drawing.Point(395, 52)
        Me.BTN_Check_Taxis.Name = "BTN_Check_Taxis"
        Me.BTN_Check_Taxis.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Taxis.Size = New System.Drawing.Size(21, 21)
        Me.BTN_Check_Taxis.TabIndex = 3
        Me.BTN_Check_Taxis.ToolTip = "Αναζήτηση στοιχείων στο TAXIS"
        Me.BTN_Check_Taxis.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LUE_Katasthmata
        '
        Me.LUE_Katasthmata.Location = New System.Drawing.Point(75, 182)
        Me.LUE_Katasthmata.Name = "LUE_Katasthmata"
        Me.LUE_Katasthmata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthmata.Properties.NullText = "Δεν έχετε επιλέξει κατάστημα..."
        Me.LUE_Katasthmata.Size = New System.Drawing.Size(341, 20)
        Me.LUE_Katasthmata.TabIndex = 8
        '
        'Memo_Info
        '
        Me.Memo_Info.Location = New System.Drawing.Point(75, 209)
        Me.Memo_Info.Name = "Memo_Info"
        Me.Memo_Info.Properties.MaxLength = 1000
        Me.Memo_Info.Size = New System.Drawing.Size(781, 71)
        Me.Memo_Info.TabIndex = 20
        '
        'TXT_Polh
        '
        Me.TXT_Polh.EditValue = ""
        Me.TXT_Polh.Location = New System.Drawing.Point(514, 26)
        Me.TXT_Polh.Name = "TXT_Polh"
        Me.TXT_Polh.Properties.MaxLength = 50
        Me.TXT_Polh.Size = New System.Drawing.Size(343, 20)
        Me.TXT_Polh.TabIndex = 9
        '
        'TXT_Perioxh
        '
        Me.TXT_Perioxh.EditValue = ""
        Me.TXT_Perioxh.Location = New System.Drawing.Point(514, 52)
        Me.TXT_Perioxh.Name = "TXT_Perioxh"
        Me.TXT_Perioxh.Properties.MaxLength = 50
        Me.TXT_Perioxh.Size = New System.Drawing.Size(343, 20)
        Me.TXT_Perioxh.TabIndex = 10
        '
        'TXT_TK
        '
        Me.TXT_TK.EditValue = ""
        Me.TXT_TK.Location = New System.Drawing.Point(514, 78)
        Me.TXT_TK.Name = "TXT_TK"
        Me.TXT_TK.Properties.MaxLength = 5
        Me.TXT_TK.Size = New System.Drawing.Size(343, 20)
        Me.TXT_TK.TabIndex = 11
        '
        'TXT_Dieythinsh
        '
        Me.TXT_Dieythinsh.EditValue = ""
        Me.TXT_Dieythinsh.Location = New System.Drawing.Point(514, 104)
        Me.TXT_Dieythinsh.Name = "TXT_Dieythinsh"
        Me.TXT_Dieythinsh.Properties.MaxLength = 50
        Me.TXT_Dieythinsh.Size = New System.Drawing.Size(316, 20)
        Me.TXT_Dieythinsh.TabIndex = 12
        '
        'TXT_Thl1
        '
        Me.TXT_Thl1.EditValue = ""
        Me.TXT_Thl1.Location = New System.Drawing.Point(514, 130)
        Me.TXT_Thl1.Name = "TXT_Thl1"
        Me.TXT_Thl1.Properties.MaxLength = 11
        Me.TXT_Thl1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Thl1.TabIndex = 14
        '
        'TXT_Kin1
        '
        Me.TXT_Kin1.EditValue = ""
        Me.TXT_Kin1.Location = New System.Drawing.Point(514, 156)
        Me.TXT_Kin1.Name = "TXT_Kin1"
        Me.TXT_Kin1.Properties.MaxLength = 11
        Me.TXT_Kin1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Kin1.TabIndex = 16
        '
        'TXT_Email2
        '
        Me.TXT_Email2.EditValue = ""
        Me.TXT_Email2.Location = New System.Drawing.Point(689, 182)
        Me.TXT_Email2.Name = "TXT_Email2"
        Me.TXT_Email2.Properties.MaxLength = 50
        Me.TXT_Email2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Email2.TabIndex = 19
        '
        'TXT_Kin2
        '
        Me.TXT_Kin2.EditValue = ""
        Me.TXT_Kin2.Location = New System.Drawing.Point(689, 156)
        Me.TXT_Kin2.Name = "TXT_Kin2"
        Me.TXT_Kin2.Properties.MaxLength = 11
        Me.TXT_Kin2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Kin2.TabIndex = 17
        '
        'TXT_Thl2
        '
        Me.TXT_Thl2.EditValue = ""
        Me.TXT_Thl2.Location = New System.Drawing.Point(689, 130)
        Me.TXT_Thl2.Name = "TXT_Thl2"
        Me.TXT_Thl2.Properties.MaxLength = 11
        Me.TXT_Thl2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Thl2.TabIndex = 15
        '
        'TXT_Email1
        '
        Me.TXT_Email1.EditValue = ""
        Me.TXT_Email1.Location = New System.Drawing.Point(514, 182)
        Me.TXT_Email1.Name = "TXT_Email1"
        Me.TXT_Email1.Properties.MaxLength = 50
        Me.TXT_Email1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Email1.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Σημειώσεις:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(6, 185)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Κατάστημα:"
        '
        'TXT_Eidikothta
        '
        Me.TXT_Eidikothta.EditValue = ""
        Me.TXT_Eidikothta.Location = New System.Drawing.Point(75, 156)
        Me.TXT_Eidikothta.Name = "TXT_Eidikothta"
        Me.TXT_Eidikothta.Properties.MaxLength = 50
        Me.TXT_Eidikothta.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Eidikothta.TabIndex = 7
        '
        'TXT_Diakritiko
        '
        Me.TXT_Diakritiko.EditValue = ""
        Me.TXT_Diakritiko.Location = New System.Drawing.Point(75, 130)
        Me.TXT_Diakritiko.Name = "TXT_Diakritiko"
        Me.TXT_Diakritiko.Properties.MaxLength = 50
        Me.TXT_Diakritiko.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Diakritiko.TabIndex = 6
        '
        'TXT_Onoma
        '
        Me.TXT_Onoma.EditValue = ""
        Me.TXT_Onoma.Location = New System.Drawing.Point(75, 104)
        Me.TXT_Onoma.Name = "TXT_Onoma"
        Me.TXT_Onoma.Properties.MaxLength = 50
        Me.TXT_Onoma.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Onoma.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(444, 185)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Email:"
        '
        'TXT_Epwnymo
        '
        Me.TXT_Epwnymo.EditValue = ""
        Me.TXT_Epwnymo.Location = New System.Drawing.Point(75, 78)
        Me.TXT_Epwnymo.Name = "TXT_Epwnymo"
        Me.TXT_Epwnymo.Properties.MaxLength = 50
        Me.TXT_Epwnymo.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Epwnymo.TabIndex = 4
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(75, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "* Νέο *"
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(444, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Κινητό:"
        '
        'TXT_AFM
        '
        Me.TXT_AFM.EditValue = ""
        Me.TXT_AFM.Location = New System.Drawing.Point(75, 52)
        Me.TXT_AFM.Name = "TXT_AFM"
        Me.TXT_AFM.Properties.DisplayFormat.FormatString = "Ν9"
        Me.TXT_AFM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_AFM.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_AFM.Properties.MaxLength = 9
        Me.TXT_AFM.Properties.NullText = "Υποχρεωτικό Πεδίο..."
        Me.TXT_AFM.Size = New System.Drawing.Size(314, 20)
        Me.TXT_AFM.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Κωδικός:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(444, 133)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Τηλέφωνο:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Α.Φ.Μ:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(5, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Επώνυμο:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(444, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Διεύθυνση:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(444, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Τ.Κ:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(444, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Περιοχή:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(444, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Πόλη:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ειδικότητα:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Διακριτικό:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(5, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Όνομα:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 298)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(862, 34)
        Me.Group_OK_Cancel.TabIndex = 45
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(712, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 22
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 21
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Doctors_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(873, 338)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.Doctor_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Doctors_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προσθήκη / Τροποποίηση"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Info.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Polh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Perioxh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_TK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Dieythinsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kin1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kin2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Thl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Email1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Eidikothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Diakritiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Epwnymo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_AFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TXT_Eidikothta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Diakritiko As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Onoma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Memo_Info As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TXT_Polh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Perioxh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_TK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Dieythinsh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kin1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kin2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Thl2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Email1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Katasthmata As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents BTN_Check_Taxis As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
