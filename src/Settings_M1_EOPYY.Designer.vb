<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Settings_M1_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_M1_EOPYY))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Tropos_Metaforas_Reset = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Skopos_Diakinhshs_Reset = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Aitiologia_Reset = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Pelaths_Ypokatasthma_Reset = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Katastash_Paraggelias = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Apothiki_Eksagwghs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tropos_Metaforas = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Arithmos_Kykloforias = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Aitiologia = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tropos_Eisprakshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Times_Me_FPA = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Kathestws_FPA = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Parastatiko_Pwlhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pelaths_Ypokatasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pelaths = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TXT_Shmeiwseis = New System.Windows.Forms.TextBox()
        Me.TXT_Parathrhseis = New System.Windows.Forms.TextBox()
        Me.TXT_Katastash_Paraggelias_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Apothiki_Eksagwghs_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Tropos_Metaforas_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Arithmos_Kykloforias_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Skopos_Diakinhshs_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Aitiologia_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Tropos_Eisprakshs_ID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT_Kathestws_FPA_ID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT_Parastatiko_Pwlhshs_ID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXT_Pelaths_Ypokatasthma_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Times_Me_FPA_ID = New System.Windows.Forms.TextBox()
        Me.TXT_Pelaths_ID = New System.Windows.Forms.TextBox()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Katastash_Paraggelias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apothiki_Eksagwghs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tropos_Metaforas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Arithmos_Kykloforias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Aitiologia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Parastatiko_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pelaths_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_Tropos_Metaforas_Reset)
        Me.GroupControl1.Controls.Add(Me.BTN_Skopos_Diakinhshs_Reset)
        Me.GroupControl1.Controls.Add(Me.BTN_Aitiologia_Reset)
        Me.GroupControl1.Controls.Add(Me.BTN_Pelaths_Ypokatasthma_Reset)
        Me.GroupControl1.Controls.Add(Me.LUE_Katastash_Paraggelias)
        Me.GroupControl1.Controls.Add(Me.LUE_Apothiki_Eksagwghs)
        Me.GroupControl1.Controls.Add(Me.LUE_Tropos_Metaforas)
        Me.GroupControl1.Controls.Add(Me.LUE_Arithmos_Kykloforias)
        Me.GroupControl1.Controls.Add(Me.LUE_Skopos_Diakinhshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Aitiologia)
        Me.GroupControl1.Controls.Add(Me.LUE_Tropos_Eisprakshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Times_Me_FPA)
        Me.GroupControl1.Controls.Add(Me.LUE_Kathestws_FPA)
        Me.GroupControl1.Controls.Add(Me.LUE_Parastatiko_Pwlhshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Pelaths_Ypokatasthma)
        Me.GroupControl1.Controls.Add(Me.LUE_Pelaths)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.TXT_Shmeiwseis)
        Me.GroupControl1.Controls.Add(Me.TXT_Parathrhseis)
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash_Paraggelias_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Apothiki_Eksagwghs_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Tropos_Metaforas_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Arithmos_Kykloforias_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Skopos_Diakinhshs_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Aitiologia_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Tropos_Eisprakshs_ID)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.TXT_Kathestws_FPA_ID)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko_Pwlhshs_ID)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Controls.Add(Me.TXT_Pelaths_Ypokatasthma_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Times_Me_FPA_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Pelaths_ID)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(682, 416)
        Me.GroupControl1.TabIndex = 41
        Me.GroupControl1.Text = "Προεπιλογές Τιμολογίου κατά τον μετασχηματισμό προς ΕΟΠΥΥ"
        '
        'BTN_Tropos_Metaforas_Reset
        '
        Me.BTN_Tropos_Metaforas_Reset.ImageOptions.Image = CType(resources.GetObject("BTN_Tropos_Metaforas_Reset.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Tropos_Metaforas_Reset.Location = New System.Drawing.Point(652, 261)
        Me.BTN_Tropos_Metaforas_Reset.Name = "BTN_Tropos_Metaforas_Reset"
        Me.BTN_Tropos_Metaforas_Reset.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Tropos_Metaforas_Reset.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Tropos_Metaforas_Reset.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Tropos_Metaforas_Reset.TabIndex = 44
        Me.BTN_Tropos_Metaforas_Reset.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Tropos_Metaforas_Reset.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'BTN_Skopos_Diakinhshs_Reset
        '
        Me.BTN_Skopos_Diakinhshs_Reset.ImageOptions.Image = CType(resources.GetObject("BTN_Skopos_Diakinhshs_Reset.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Skopos_Diakinhshs_Reset.Location = New System.Drawing.Point(652, 208)
        Me.BTN_Skopos_Diakinhshs_Reset.Name = "BTN_Skopos_Diakinhshs_Reset"
        Me.BTN_Skopos_Diakinhshs_Reset.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Skopos_Diakinhshs_Reset.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Skopos_Diakinhshs_Reset.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Skopos_Diakinhshs_Reset.TabIndex = 44
        Me.BTN_Skopos_Diakinhshs_Reset.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Skopos_Diakinhshs_Reset.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'BTN_Aitiologia_Reset
        '
        Me.BTN_Aitiologia_Reset.ImageOptions.Image = CType(resources.GetObject("BTN_Aitiologia_Reset.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Aitiologia_Reset.Location = New System.Drawing.Point(652, 182)
        Me.BTN_Aitiologia_Reset.Name = "BTN_Aitiologia_Reset"
        Me.BTN_Aitiologia_Reset.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Aitiologia_Reset.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Aitiologia_Reset.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Aitiologia_Reset.TabIndex = 44
        Me.BTN_Aitiologia_Reset.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Aitiologia_Reset.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'BTN_Pelaths_Ypokatasthma_Reset
        '
        Me.BTN_Pelaths_Ypokatasthma_Reset.ImageOptions.Image = CType(resources.GetObject("BTN_Pelaths_Ypokatasthma_Reset.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Pelaths_Ypokatasthma_Reset.Location = New System.Drawing.Point(652, 53)
        Me.BTN_Pelaths_Ypokatasthma_Reset.Name = "BTN_Pelaths_Ypokatasthma_Reset"
        Me.BTN_Pelaths_Ypokatasthma_Reset.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Pelaths_Ypokatasthma_Reset.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Pelaths_Ypokatasthma_Reset.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Pelaths_Ypokatasthma_Reset.TabIndex = 44
        Me.BTN_Pelaths_Ypokatasthma_Reset.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Pelaths_Ypokatasthma_Reset.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'LUE_Katastash_Paraggelias
        '
        Me.LUE_Katastash_Paraggelias.Location = New System.Drawing.Point(245, 313)
        Me.LUE_Katastash_Paraggelias.Name = "LUE_Katastash_Paraggelias"
        Me.LUE_Katastash_Paraggelias.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katastash_Paraggelias.Properties.NullText = ""
        Me.LUE_Katastash_Paraggelias.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Katastash_Paraggelias.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Katastash_Paraggelias.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Katastash_Paraggelias.TabIndex = 11
        '
        'LUE_Apothiki_Eksagwghs
        '
        Me.LUE_Apothiki_Eksagwghs.Location = New System.Drawing.Point(245, 287)
        Me.LUE_Apothiki_Eksagwghs.Name = "LUE_Apothiki_Eksagwghs"
        Me.LUE_Apothiki_Eksagwghs.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Apothiki_Eksagwghs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apothiki_Eksagwghs.Properties.NullText = ""
        Me.LUE_Apothiki_Eksagwghs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Apothiki_Eksagwghs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Apothiki_Eksagwghs.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Apothiki_Eksagwghs.TabIndex = 10
        '
        'LUE_Tropos_Metaforas
        '
        Me.LUE_Tropos_Metaforas.Location = New System.Drawing.Point(245, 261)
        Me.LUE_Tropos_Metaforas.Name = "LUE_Tropos_Metaforas"
        Me.LUE_Tropos_Metaforas.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Tropos_Metaforas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tropos_Metaforas.Properties.NullText = ""
        Me.LUE_Tropos_Metaforas.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Tropos_Metaforas.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Tropos_Metaforas.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Tropos_Metaforas.TabIndex = 10
        '
        'LUE_Arithmos_Kykloforias
        '
        Me.LUE_Arithmos_Kykloforias.Location = New System.Drawing.Point(245, 235)
        Me.LUE_Arithmos_Kykloforias.Name = "LUE_Arithmos_Kykloforias"
        Me.LUE_Arithmos_Kykloforias.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Arithmos_Kykloforias.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Arithmos_Kykloforias.Properties.NullText = ""
        Me.LUE_Arithmos_Kykloforias.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Arithmos_Kykloforias.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Arithmos_Kykloforias.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Arithmos_Kykloforias.TabIndex = 9
        '
        'LUE_Skopos_Diakinhshs
        '
        Me.LUE_Skopos_Diakinhshs.Location = New System.Drawing.Point(245, 209)
        Me.LUE_Skopos_Diakinhshs.Name = "LUE_Skopos_Diakinhshs"
        Me.LUE_Skopos_Diakinhshs.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Skopos_Diakinhshs.Properties.NullText = ""
        Me.LUE_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Skopos_Diakinhshs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Skopos_Diakinhshs.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Skopos_Diakinhshs.TabIndex = 8
        '
        'LUE_Aitiologia
        '
        Me.LUE_Aitiologia.Location = New System.Drawing.Point(245, 183)
        Me.LUE_Aitiologia.Name = "LUE_Aitiologia"
        Me.LUE_Aitiologia.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Aitiologia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Aitiologia.Properties.NullText = ""
        Me.LUE_Aitiologia.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Aitiologia.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Aitiologia.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Aitiologia.TabIndex = 7
        '
        'LUE_Tropos_Eisprakshs
        '
        Me.LUE_Tropos_Eisprakshs.Location = New System.Drawing.Point(245, 157)
        Me.LUE_Tropos_Eisprakshs.Name = "LUE_Tropos_Eisprakshs"
        Me.LUE_Tropos_Eisprakshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tropos_Eisprakshs.Properties.NullText = ""
        Me.LUE_Tropos_Eisprakshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Tropos_Eisprakshs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Tropos_Eisprakshs.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Tropos_Eisprakshs.TabIndex = 6
        '
        'LUE_Times_Me_FPA
        '
        Me.LUE_Times_Me_FPA.Location = New System.Drawing.Point(245, 131)
        Me.LUE_Times_Me_FPA.Name = "LUE_Times_Me_FPA"
        Me.LUE_Times_Me_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Times_Me_FPA.Properties.NullText = ""
        Me.LUE_Times_Me_FPA.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Times_Me_FPA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Times_Me_FPA.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Times_Me_FPA.TabIndex = 5
        '
        'LUE_Kathestws_FPA
        '
        Me.LUE_Kathestws_FPA.Location = New System.Drawing.Point(245, 105)
        Me.LUE_Kathestws_FPA.Name = "LUE_Kathestws_FPA"
        Me.LUE_Kathestws_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Kathestws_FPA.Properties.NullText = ""
        Me.LUE_Kathestws_FPA.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Kathestws_FPA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Kathestws_FPA.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Kathestws_FPA.TabIndex = 4
        '
        'LUE_Parastatiko_Pwlhshs
        '
        Me.LUE_Parastatiko_Pwlhshs.Location = New System.Drawing.Point(245, 79)
        Me.LUE_Parastatiko_Pwlhshs.Name = "LUE_Parastatiko_Pwlhshs"
        Me.LUE_Parastatiko_Pwlhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Parastatiko_Pwlhshs.Properties.NullText = ""
        Me.LUE_Parastatiko_Pwlhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Parastatiko_Pwlhshs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Parastatiko_Pwlhshs.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Parastatiko_Pwlhshs.TabIndex = 3
        '
        'LUE_Pelaths_Ypokatasthma
        '
        Me.LUE_Pelaths_Ypokatasthma.Location = New System.Drawing.Point(245, 53)
        Me.LUE_Pelaths_Ypokatasthma.Name = "LUE_Pelaths_Ypokatasthma"
        Me.LUE_Pelaths_Ypokatasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pelaths_Ypokatasthma.Properties.NullText = ""
        Me.LUE_Pelaths_Ypokatasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Pelaths_Ypokatasthma.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Pelaths_Ypokatasthma.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Pelaths_Ypokatasthma.TabIndex = 2
        '
        'LUE_Pelaths
        '
        Me.LUE_Pelaths.Location = New System.Drawing.Point(245, 27)
        Me.LUE_Pelaths.Name = "LUE_Pelaths"
        Me.LUE_Pelaths.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.LUE_Pelaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pelaths.Properties.NullText = ""
        Me.LUE_Pelaths.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Pelaths.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_Pelaths.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Pelaths.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Πελάτης:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Τιμές με Φ.Π.Α:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(5, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Διεύθυνση Υποκαταστήματος:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(5, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Παραστατικό:"
        '
        'TXT_Shmeiwseis
        '
        Me.TXT_Shmeiwseis.Location = New System.Drawing.Point(245, 366)
        Me.TXT_Shmeiwseis.MaxLength = 200
        Me.TXT_Shmeiwseis.Multiline = True
        Me.TXT_Shmeiwseis.Name = "TXT_Shmeiwseis"
        Me.TXT_Shmeiwseis.Size = New System.Drawing.Size(401, 42)
        Me.TXT_Shmeiwseis.TabIndex = 13
        '
        'TXT_Parathrhseis
        '
        Me.TXT_Parathrhseis.Location = New System.Drawing.Point(245, 339)
        Me.TXT_Parathrhseis.MaxLength = 40
        Me.TXT_Parathrhseis.Name = "TXT_Parathrhseis"
        Me.TXT_Parathrhseis.Size = New System.Drawing.Size(401, 21)
        Me.TXT_Parathrhseis.TabIndex = 12
        '
        'TXT_Katastash_Paraggelias_ID
        '
        Me.TXT_Katastash_Paraggelias_ID.Location = New System.Drawing.Point(161, 312)
        Me.TXT_Katastash_Paraggelias_ID.Name = "TXT_Katastash_Paraggelias_ID"
        Me.TXT_Katastash_Paraggelias_ID.ReadOnly = True
        Me.TXT_Katastash_Paraggelias_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Katastash_Paraggelias_ID.TabIndex = 6
        Me.TXT_Katastash_Paraggelias_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Apothiki_Eksagwghs_ID
        '
        Me.TXT_Apothiki_Eksagwghs_ID.Location = New System.Drawing.Point(161, 286)
        Me.TXT_Apothiki_Eksagwghs_ID.Name = "TXT_Apothiki_Eksagwghs_ID"
        Me.TXT_Apothiki_Eksagwghs_ID.ReadOnly = True
        Me.TXT_Apothiki_Eksagwghs_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Apothiki_Eksagwghs_ID.TabIndex = 6
        Me.TXT_Apothiki_Eksagwghs_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Tropos_Metaforas_ID
        '
        Me.TXT_Tropos_Metaforas_ID.Location = New System.Drawing.Point(161, 261)
        Me.TXT_Tropos_Metaforas_ID.Name = "TXT_Tropos_Metaforas_ID"
        Me.TXT_Tropos_Metaforas_ID.ReadOnly = True
        Me.TXT_Tropos_Metaforas_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Tropos_Metaforas_ID.TabIndex = 6
        Me.TXT_Tropos_Metaforas_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Arithmos_Kykloforias_ID
        '
        Me.TXT_Arithmos_Kykloforias_ID.Location = New System.Drawing.Point(161, 234)
        Me.TXT_Arithmos_Kykloforias_ID.Name = "TXT_Arithmos_Kykloforias_ID"
        Me.TXT_Arithmos_Kykloforias_ID.ReadOnly = True
        Me.TXT_Arithmos_Kykloforias_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Arithmos_Kykloforias_ID.TabIndex = 6
        Me.TXT_Arithmos_Kykloforias_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Skopos_Diakinhshs_ID
        '
        Me.TXT_Skopos_Diakinhshs_ID.Location = New System.Drawing.Point(161, 208)
        Me.TXT_Skopos_Diakinhshs_ID.Name = "TXT_Skopos_Diakinhshs_ID"
        Me.TXT_Skopos_Diakinhshs_ID.ReadOnly = True
        Me.TXT_Skopos_Diakinhshs_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Skopos_Diakinhshs_ID.TabIndex = 6
        Me.TXT_Skopos_Diakinhshs_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Aitiologia_ID
        '
        Me.TXT_Aitiologia_ID.Location = New System.Drawing.Point(161, 183)
        Me.TXT_Aitiologia_ID.Name = "TXT_Aitiologia_ID"
        Me.TXT_Aitiologia_ID.ReadOnly = True
        Me.TXT_Aitiologia_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Aitiologia_ID.TabIndex = 6
        Me.TXT_Aitiologia_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Tropos_Eisprakshs_ID
        '
        Me.TXT_Tropos_Eisprakshs_ID.Location = New System.Drawing.Point(161, 156)
        Me.TXT_Tropos_Eisprakshs_ID.Name = "TXT_Tropos_Eisprakshs_ID"
        Me.TXT_Tropos_Eisprakshs_ID.ReadOnly = True
        Me.TXT_Tropos_Eisprakshs_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Tropos_Eisprakshs_ID.TabIndex = 6
        Me.TXT_Tropos_Eisprakshs_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(6, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Καθεστώς ΦΠΑ:"
        '
        'TXT_Kathestws_FPA_ID
        '
        Me.TXT_Kathestws_FPA_ID.Location = New System.Drawing.Point(161, 105)
        Me.TXT_Kathestws_FPA_ID.Name = "TXT_Kathestws_FPA_ID"
        Me.TXT_Kathestws_FPA_ID.ReadOnly = True
        Me.TXT_Kathestws_FPA_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Kathestws_FPA_ID.TabIndex = 4
        Me.TXT_Kathestws_FPA_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Τρόπος Είσπραξης:"
        '
        'TXT_Parastatiko_Pwlhshs_ID
        '
        Me.TXT_Parastatiko_Pwlhshs_ID.Location = New System.Drawing.Point(161, 79)
        Me.TXT_Parastatiko_Pwlhshs_ID.Name = "TXT_Parastatiko_Pwlhshs_ID"
        Me.TXT_Parastatiko_Pwlhshs_ID.ReadOnly = True
        Me.TXT_Parastatiko_Pwlhshs_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Parastatiko_Pwlhshs_ID.TabIndex = 3
        Me.TXT_Parastatiko_Pwlhshs_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 369)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Σημειώσεις:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 342)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Παρατηρήσεις:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(4, 315)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Κατάσταση Νέας Παραγγελίας:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 289)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Αποθήκη Εξωγωγής:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(5, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Τρόπος Μεταφοράς:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(5, 237)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Αριθμός Κυκλοφορίας:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 211)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Σκοπός Διακίνησης:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 186)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Αιτιολογία:"
        '
        'TXT_Pelaths_Ypokatasthma_ID
        '
        Me.TXT_Pelaths_Ypokatasthma_ID.Location = New System.Drawing.Point(161, 53)
        Me.TXT_Pelaths_Ypokatasthma_ID.Name = "TXT_Pelaths_Ypokatasthma_ID"
        Me.TXT_Pelaths_Ypokatasthma_ID.ReadOnly = True
        Me.TXT_Pelaths_Ypokatasthma_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Pelaths_Ypokatasthma_ID.TabIndex = 2
        Me.TXT_Pelaths_Ypokatasthma_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Times_Me_FPA_ID
        '
        Me.TXT_Times_Me_FPA_ID.Location = New System.Drawing.Point(161, 131)
        Me.TXT_Times_Me_FPA_ID.Name = "TXT_Times_Me_FPA_ID"
        Me.TXT_Times_Me_FPA_ID.ReadOnly = True
        Me.TXT_Times_Me_FPA_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Times_Me_FPA_ID.TabIndex = 5
        Me.TXT_Times_Me_FPA_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Pelaths_ID
        '
        Me.TXT_Pelaths_ID.Location = New System.Drawing.Point(161, 26)
        Me.TXT_Pelaths_ID.Name = "TXT_Pelaths_ID"
        Me.TXT_Pelaths_ID.ReadOnly = True
        Me.TXT_Pelaths_ID.Size = New System.Drawing.Size(78, 21)
        Me.TXT_Pelaths_ID.TabIndex = 1
        Me.TXT_Pelaths_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 427)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(682, 34)
        Me.Group_OK_Cancel.TabIndex = 43
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(532, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 15
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 14
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Settings_M1_EOPYY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 467)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.eoppy
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M1_EOPYY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Τιμολόγησης ΕΟΠΥΥ"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Katastash_Paraggelias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Apothiki_Eksagwghs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tropos_Metaforas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Arithmos_Kykloforias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Aitiologia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Parastatiko_Pwlhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pelaths_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label13 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TXT_Tropos_Eisprakshs_ID As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TXT_Kathestws_FPA_ID As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TXT_Parastatiko_Pwlhshs_ID As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TXT_Pelaths_Ypokatasthma_ID As TextBox
    Friend WithEvents TXT_Times_Me_FPA_ID As TextBox
    Friend WithEvents TXT_Pelaths_ID As TextBox
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Pelaths As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Pelaths_Ypokatasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Parastatiko_Pwlhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Kathestws_FPA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Times_Me_FPA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tropos_Eisprakshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Aitiologia As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Aitiologia_ID As TextBox
    Friend WithEvents LUE_Skopos_Diakinhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Skopos_Diakinhshs_ID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LUE_Arithmos_Kykloforias As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Arithmos_Kykloforias_ID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents LUE_Tropos_Metaforas As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tropos_Metaforas_ID As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents LUE_Katastash_Paraggelias As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Katastash_Paraggelias_ID As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TXT_Shmeiwseis As TextBox
    Friend WithEvents TXT_Parathrhseis As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents BTN_Tropos_Metaforas_Reset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Skopos_Diakinhshs_Reset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Aitiologia_Reset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Pelaths_Ypokatasthma_Reset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Apothiki_Eksagwghs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Apothiki_Eksagwghs_ID As TextBox
    Friend WithEvents Label6 As Label
End Class
