<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ergazomenoi_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ergazomenoi_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Check_Taxis = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Katasthmata = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Memo_Info = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_Epwnymo = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Onoma = New DevExpress.XtraEditors.TextEdit()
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
        Me.TXT_IKA = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_AMKA = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_AFM = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Spin_Wres_Ergasias = New DevExpress.XtraEditors.SpinEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Chk_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DT_Apolysh = New DevExpress.XtraEditors.DateEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DT_Proslhpsh = New DevExpress.XtraEditors.DateEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Settings_Adeies = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Oikonomikh_Kartela = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Settings_Misthos = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_adt = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Info.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TXT_IKA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_AMKA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Spin_Wres_Ergasias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Apolysh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Apolysh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Proslhpsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Proslhpsh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TXT_adt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.SimpleButton1)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.BTN_Check_Taxis)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LUE_Katasthmata)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.Memo_Info)
        Me.GroupControl1.Controls.Add(Me.TXT_Epwnymo)
        Me.GroupControl1.Controls.Add(Me.TXT_Onoma)
        Me.GroupControl1.Controls.Add(Me.TXT_Polh)
        Me.GroupControl1.Controls.Add(Me.TXT_adt)
        Me.GroupControl1.Controls.Add(Me.TXT_Perioxh)
        Me.GroupControl1.Controls.Add(Me.TXT_TK)
        Me.GroupControl1.Controls.Add(Me.TXT_Dieythinsh)
        Me.GroupControl1.Controls.Add(Me.TXT_Thl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kin1)
        Me.GroupControl1.Controls.Add(Me.TXT_Email2)
        Me.GroupControl1.Controls.Add(Me.TXT_Kin2)
        Me.GroupControl1.Controls.Add(Me.TXT_Thl2)
        Me.GroupControl1.Controls.Add(Me.TXT_Email1)
        Me.GroupControl1.Controls.Add(Me.TXT_IKA)
        Me.GroupControl1.Controls.Add(Me.TXT_AMKA)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.TXT_AFM)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(862, 284)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Εργαζόμενου"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(447, 185)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl15.TabIndex = 1
        Me.LabelControl15.Text = "Email:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 211)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Σημειώσεις:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(447, 159)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl14.TabIndex = 1
        Me.LabelControl14.Text = "Κινητό:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(447, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Κατάστημα:"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(447, 133)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl13.TabIndex = 1
        Me.LabelControl13.Text = "Τηλέφωνο:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 159)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = "I.K.A:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(447, 107)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl12.TabIndex = 1
        Me.LabelControl12.Text = "Διεύθυνση:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "A.M.K.A:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(449, 81)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Περιοχή:"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(834, 104)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.SimpleButton1.Size = New System.Drawing.Size(21, 21)
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.TabStop = False
        Me.SimpleButton1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.SimpleButton1.ToolTipTitle = "Προβολή σε Google Maps"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(447, 55)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl9.TabIndex = 1
        Me.LabelControl9.Text = "Πόλη / ΤΚ:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Α.Φ.Μ:"
        '
        'BTN_Check_Taxis
        '
        Me.BTN_Check_Taxis.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Check_Taxis.Appearance.Options.UseBackColor = True
        Me.BTN_Check_Taxis.Enabled = False
        Me.BTN_Check_Taxis.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Taxis.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Taxis.Location = New System.Drawing.Point(395, 104)
        Me.BTN_Check_Taxis.Name = "BTN_Check_Taxis"
        Me.BTN_Check_Taxis.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check_Taxis.Size = New System.Drawing.Size(21, 21)
        Me.BTN_Check_Taxis.TabIndex = 4
        Me.BTN_Check_Taxis.ToolTip = "Αναζήτηση στοιχείων στο TAXIS"
        Me.BTN_Check_Taxis.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Όνομα:"
        '
        'LUE_Katasthmata
        '
        Me.LUE_Katasthmata.Location = New System.Drawing.Point(514, 26)
        Me.LUE_Katasthmata.Name = "LUE_Katasthmata"
        Me.LUE_Katasthmata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthmata.Properties.NullText = "Δεν έχετε επιλέξει κατάστημα..."
        Me.LUE_Katasthmata.Size = New System.Drawing.Size(343, 20)
        Me.LUE_Katasthmata.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Επώνυμο:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Κωδικός:"
        '
        'Memo_Info
        '
        Me.Memo_Info.Location = New System.Drawing.Point(75, 209)
        Me.Memo_Info.Name = "Memo_Info"
        Me.Memo_Info.Properties.MaxLength = 1000
        Me.Memo_Info.Size = New System.Drawing.Size(782, 71)
        Me.Memo_Info.TabIndex = 19
        '
        'TXT_Epwnymo
        '
        Me.TXT_Epwnymo.EditValue = ""
        Me.TXT_Epwnymo.Location = New System.Drawing.Point(75, 52)
        Me.TXT_Epwnymo.Name = "TXT_Epwnymo"
        Me.TXT_Epwnymo.Properties.MaxLength = 50
        Me.TXT_Epwnymo.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Epwnymo.TabIndex = 2
        '
        'TXT_Onoma
        '
        Me.TXT_Onoma.EditValue = ""
        Me.TXT_Onoma.Location = New System.Drawing.Point(75, 78)
        Me.TXT_Onoma.Name = "TXT_Onoma"
        Me.TXT_Onoma.Properties.MaxLength = 50
        Me.TXT_Onoma.Size = New System.Drawing.Size(341, 20)
        Me.TXT_Onoma.TabIndex = 3
        '
        'TXT_Polh
        '
        Me.TXT_Polh.EditValue = ""
        Me.TXT_Polh.Location = New System.Drawing.Point(514, 52)
        Me.TXT_Polh.Name = "TXT_Polh"
        Me.TXT_Polh.Properties.MaxLength = 50
        Me.TXT_Polh.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Polh.TabIndex = 9
        '
        'TXT_Perioxh
        '
        Me.TXT_Perioxh.EditValue = ""
        Me.TXT_Perioxh.Location = New System.Drawing.Point(514, 78)
        Me.TXT_Perioxh.Name = "TXT_Perioxh"
        Me.TXT_Perioxh.Properties.MaxLength = 50
        Me.TXT_Perioxh.Size = New System.Drawing.Size(343, 20)
        Me.TXT_Perioxh.TabIndex = 11
        '
        'TXT_TK
        '
        Me.TXT_TK.EditValue = ""
        Me.TXT_TK.Location = New System.Drawing.Point(689, 52)
        Me.TXT_TK.Name = "TXT_TK"
        Me.TXT_TK.Properties.MaxLength = 5
        Me.TXT_TK.Size = New System.Drawing.Size(168, 20)
        Me.TXT_TK.TabIndex = 10
        '
        'TXT_Dieythinsh
        '
        Me.TXT_Dieythinsh.EditValue = ""
        Me.TXT_Dieythinsh.Location = New System.Drawing.Point(514, 104)
        Me.TXT_Dieythinsh.Name = "TXT_Dieythinsh"
        Me.TXT_Dieythinsh.Properties.MaxLength = 50
        Me.TXT_Dieythinsh.Size = New System.Drawing.Size(314, 20)
        Me.TXT_Dieythinsh.TabIndex = 12
        '
        'TXT_Thl1
        '
        Me.TXT_Thl1.EditValue = ""
        Me.TXT_Thl1.Location = New System.Drawing.Point(514, 130)
        Me.TXT_Thl1.Name = "TXT_Thl1"
        Me.TXT_Thl1.Properties.MaxLength = 10
        Me.TXT_Thl1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Thl1.TabIndex = 13
        '
        'TXT_Kin1
        '
        Me.TXT_Kin1.EditValue = ""
        Me.TXT_Kin1.Location = New System.Drawing.Point(514, 156)
        Me.TXT_Kin1.Name = "TXT_Kin1"
        Me.TXT_Kin1.Properties.MaxLength = 10
        Me.TXT_Kin1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Kin1.TabIndex = 15
        '
        'TXT_Email2
        '
        Me.TXT_Email2.EditValue = ""
        Me.TXT_Email2.Location = New System.Drawing.Point(689, 182)
        Me.TXT_Email2.Name = "TXT_Email2"
        Me.TXT_Email2.Properties.MaxLength = 50
        Me.TXT_Email2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Email2.TabIndex = 18
        '
        'TXT_Kin2
        '
        Me.TXT_Kin2.EditValue = ""
        Me.TXT_Kin2.Location = New System.Drawing.Point(689, 156)
        Me.TXT_Kin2.Name = "TXT_Kin2"
        Me.TXT_Kin2.Properties.MaxLength = 10
        Me.TXT_Kin2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Kin2.TabIndex = 16
        '
        'TXT_Thl2
        '
        Me.TXT_Thl2.EditValue = ""
        Me.TXT_Thl2.Location = New System.Drawing.Point(689, 130)
        Me.TXT_Thl2.Name = "TXT_Thl2"
        Me.TXT_Thl2.Properties.MaxLength = 10
        Me.TXT_Thl2.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Thl2.TabIndex = 14
        '
        'TXT_Email1
        '
        Me.TXT_Email1.EditValue = ""
        Me.TXT_Email1.Location = New System.Drawing.Point(514, 182)
        Me.TXT_Email1.Name = "TXT_Email1"
        Me.TXT_Email1.Properties.MaxLength = 50
        Me.TXT_Email1.Size = New System.Drawing.Size(168, 20)
        Me.TXT_Email1.TabIndex = 17
        '
        'TXT_IKA
        '
        Me.TXT_IKA.EditValue = ""
        Me.TXT_IKA.Location = New System.Drawing.Point(75, 156)
        Me.TXT_IKA.Name = "TXT_IKA"
        Me.TXT_IKA.Properties.MaxLength = 50
        Me.TXT_IKA.Size = New System.Drawing.Size(341, 20)
        Me.TXT_IKA.TabIndex = 6
        '
        'TXT_AMKA
        '
        Me.TXT_AMKA.EditValue = ""
        Me.TXT_AMKA.Location = New System.Drawing.Point(75, 130)
        Me.TXT_AMKA.Name = "TXT_AMKA"
        Me.TXT_AMKA.Properties.MaxLength = 50
        Me.TXT_AMKA.Size = New System.Drawing.Size(341, 20)
        Me.TXT_AMKA.TabIndex = 5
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
        '
        'TXT_AFM
        '
        Me.TXT_AFM.EditValue = ""
        Me.TXT_AFM.Location = New System.Drawing.Point(75, 104)
        Me.TXT_AFM.Name = "TXT_AFM"
        Me.TXT_AFM.Properties.DisplayFormat.FormatString = "Ν9"
        Me.TXT_AFM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_AFM.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_AFM.Properties.MaxLength = 9
        Me.TXT_AFM.Properties.NullText = "Υποχρεωτικό Πεδίο..."
        Me.TXT_AFM.Size = New System.Drawing.Size(314, 20)
        Me.TXT_AFM.TabIndex = 4
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.Appearance.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Spin_Wres_Ergasias)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Controls.Add(Me.Chk_Enabled)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.DT_Apolysh)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.DT_Proslhpsh)
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl2.Location = New System.Drawing.Point(6, 287)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(862, 118)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.TabStop = True
        '
        'Spin_Wres_Ergasias
        '
        Me.Spin_Wres_Ergasias.EditValue = New Decimal(New Integer() {160, 0, 0, 0})
        Me.Spin_Wres_Ergasias.Location = New System.Drawing.Point(96, 40)
        Me.Spin_Wres_Ergasias.Name = "Spin_Wres_Ergasias"
        Me.Spin_Wres_Ergasias.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Wres_Ergasias.Properties.DisplayFormat.FormatString = "f0"
        Me.Spin_Wres_Ergasias.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Wres_Ergasias.Properties.MaskSettings.Set("mask", "f0")
        Me.Spin_Wres_Ergasias.Properties.MaxValue = New Decimal(New Integer() {250, 0, 0, 0})
        Me.Spin_Wres_Ergasias.Size = New System.Drawing.Size(128, 20)
        Me.Spin_Wres_Ergasias.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(2, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Ώρες Εργασίας:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(2, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Ενεργός:"
        '
        'Chk_Enabled
        '
        Me.Chk_Enabled.EditValue = True
        Me.Chk_Enabled.Location = New System.Drawing.Point(96, 14)
        Me.Chk_Enabled.Name = "Chk_Enabled"
        Me.Chk_Enabled.Properties.Caption = ""
        Me.Chk_Enabled.Size = New System.Drawing.Size(91, 20)
        Me.Chk_Enabled.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(2, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Ημ. Πρόσληψης:"
        '
        'DT_Apolysh
        '
        Me.DT_Apolysh.EditValue = Nothing
        Me.DT_Apolysh.Enabled = False
        Me.DT_Apolysh.Location = New System.Drawing.Point(96, 92)
        Me.DT_Apolysh.Name = "DT_Apolysh"
        Me.DT_Apolysh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Apolysh.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Apolysh.Size = New System.Drawing.Size(128, 20)
        Me.DT_Apolysh.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(2, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Ημ. Απόλυσης:"
        '
        'DT_Proslhpsh
        '
        Me.DT_Proslhpsh.EditValue = Nothing
        Me.DT_Proslhpsh.Location = New System.Drawing.Point(96, 66)
        Me.DT_Proslhpsh.Name = "DT_Proslhpsh"
        Me.DT_Proslhpsh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Proslhpsh.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Proslhpsh.Size = New System.Drawing.Size(128, 20)
        Me.DT_Proslhpsh.TabIndex = 3
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 411)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1025, 34)
        Me.Group_OK_Cancel.TabIndex = 3
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(875, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 24
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 23
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.Appearance.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.BTN_Settings_Adeies)
        Me.GroupControl3.Controls.Add(Me.BTN_Oikonomikh_Kartela)
        Me.GroupControl3.Controls.Add(Me.BTN_Settings_Misthos)
        Me.GroupControl3.Location = New System.Drawing.Point(874, 6)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(157, 399)
        Me.GroupControl3.TabIndex = 4
        Me.GroupControl3.Text = "Ρυθμίσεις / Λειτουργίες"
        '
        'BTN_Settings_Adeies
        '
        Me.BTN_Settings_Adeies.Enabled = False
        Me.BTN_Settings_Adeies.ImageOptions.Image = CType(resources.GetObject("BTN_Settings_Adeies.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Settings_Adeies.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Settings_Adeies.Location = New System.Drawing.Point(4, 150)
        Me.BTN_Settings_Adeies.Name = "BTN_Settings_Adeies"
        Me.BTN_Settings_Adeies.Size = New System.Drawing.Size(148, 56)
        Me.BTN_Settings_Adeies.TabIndex = 0
        Me.BTN_Settings_Adeies.Text = "Ρύθμιση Αδειών"
        '
        'BTN_Oikonomikh_Kartela
        '
        Me.BTN_Oikonomikh_Kartela.ImageOptions.Image = CType(resources.GetObject("BTN_Oikonomikh_Kartela.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Oikonomikh_Kartela.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Oikonomikh_Kartela.Location = New System.Drawing.Point(5, 88)
        Me.BTN_Oikonomikh_Kartela.Name = "BTN_Oikonomikh_Kartela"
        Me.BTN_Oikonomikh_Kartela.Size = New System.Drawing.Size(147, 56)
        Me.BTN_Oikonomikh_Kartela.TabIndex = 0
        Me.BTN_Oikonomikh_Kartela.Text = "Οικονομική Καρτέλα"
        '
        'BTN_Settings_Misthos
        '
        Me.BTN_Settings_Misthos.ImageOptions.Image = CType(resources.GetObject("BTN_Settings_Misthos.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Settings_Misthos.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Settings_Misthos.Location = New System.Drawing.Point(5, 26)
        Me.BTN_Settings_Misthos.Name = "BTN_Settings_Misthos"
        Me.BTN_Settings_Misthos.Size = New System.Drawing.Size(147, 56)
        Me.BTN_Settings_Misthos.TabIndex = 0
        Me.BTN_Settings_Misthos.Text = "Ρύθμιση Μισθού"
        '
        'TXT_adt
        '
        Me.TXT_adt.EditValue = ""
        Me.TXT_adt.Location = New System.Drawing.Point(75, 182)
        Me.TXT_adt.Name = "TXT_adt"
        Me.TXT_adt.Properties.MaxLength = 50
        Me.TXT_adt.Size = New System.Drawing.Size(341, 20)
        Me.TXT_adt.TabIndex = 7
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl11.TabIndex = 1
        Me.LabelControl11.Text = "Ταυτότητα:"
        '
        'Ergazomenoi_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1035, 450)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Ergazomenoi_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ergazomenoi_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προσθήκη / Τροποποίηση Στοιχείων Εργαζόμενου"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Katasthmata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Info.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Epwnymo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Onoma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TXT_IKA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_AMKA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.Spin_Wres_Ergasias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Apolysh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Apolysh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Proslhpsh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Proslhpsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.TXT_adt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Epwnymo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_AFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_IKA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_AMKA As DevExpress.XtraEditors.TextEdit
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
    Friend WithEvents Chk_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DT_Apolysh As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DT_Proslhpsh As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label11 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Spin_Wres_Ergasias As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label19 As Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Settings_Adeies As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Settings_Misthos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Oikonomikh_Kartela As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_adt As DevExpress.XtraEditors.TextEdit
End Class
