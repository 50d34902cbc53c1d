<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ergazomenoi_Economics_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ergazomenoi_Economics_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.DT_Time = New DevExpress.XtraEditors.TimeEdit()
        Me.Combo_Kin_Code = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Spin_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.DT_Hmeromhnia = New DevExpress.XtraEditors.DateEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.DT_Time.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Kin_Code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Hmeromhnia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Hmeromhnia.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupControl1.Controls.Add(Me.DT_Time)
        Me.GroupControl1.Controls.Add(Me.Combo_Kin_Code)
        Me.GroupControl1.Controls.Add(Me.Spin_Poso)
        Me.GroupControl1.Controls.Add(Me.DT_Hmeromhnia)
        Me.GroupControl1.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(533, 203)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Κίνησης"
        '
        'DT_Time
        '
        Me.DT_Time.EditValue = New Date(2025, 4, 29, 0, 0, 0, 0)
        Me.DT_Time.Location = New System.Drawing.Point(454, 52)
        Me.DT_Time.Name = "DT_Time"
        Me.DT_Time.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Time.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Time.Properties.BeepOnError = True
        Me.DT_Time.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Time.Properties.MaskSettings.Set("mask", "HH:mm")
        Me.DT_Time.Properties.NullText = "00:01"
        Me.DT_Time.Size = New System.Drawing.Size(74, 20)
        Me.DT_Time.TabIndex = 3
        Me.DT_Time.TabStop = False
        '
        'Combo_Kin_Code
        '
        Me.Combo_Kin_Code.EditValue = "Χρέωση (Πληρωμή)"
        Me.Combo_Kin_Code.Enabled = False
        Me.Combo_Kin_Code.Location = New System.Drawing.Point(165, 78)
        Me.Combo_Kin_Code.Name = "Combo_Kin_Code"
        Me.Combo_Kin_Code.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Kin_Code.Properties.DropDownRows = 2
        Me.Combo_Kin_Code.Properties.Items.AddRange(New Object() {"Χρέωση (Πληρωμή)"})
        Me.Combo_Kin_Code.Properties.NullText = "Δεν έχετε επιλέξει Κατηγορία Κίνησης..."
        Me.Combo_Kin_Code.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Combo_Kin_Code.Size = New System.Drawing.Size(363, 20)
        Me.Combo_Kin_Code.TabIndex = 4
        Me.Combo_Kin_Code.TabStop = False
        '
        'Spin_Poso
        '
        Me.Spin_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Poso.Location = New System.Drawing.Point(164, 104)
        Me.Spin_Poso.Name = "Spin_Poso"
        Me.Spin_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Poso.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Poso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Poso.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Poso.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Poso.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Poso.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Poso.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Poso.Properties.MinValue = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.Spin_Poso.Size = New System.Drawing.Size(364, 20)
        Me.Spin_Poso.TabIndex = 5
        '
        'DT_Hmeromhnia
        '
        Me.DT_Hmeromhnia.EditValue = Nothing
        Me.DT_Hmeromhnia.Location = New System.Drawing.Point(165, 52)
        Me.DT_Hmeromhnia.Name = "DT_Hmeromhnia"
        Me.DT_Hmeromhnia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hmeromhnia.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hmeromhnia.Size = New System.Drawing.Size(283, 20)
        Me.DT_Hmeromhnia.TabIndex = 2
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.Location = New System.Drawing.Point(164, 130)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 1000
        Me.Memo_Sxolia.Size = New System.Drawing.Size(364, 66)
        Me.Memo_Sxolia.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Κωδικός Κίνησης:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Ημερομηνία:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(165, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(363, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Κατηγορία Κίνησης:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ποσό:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Σχόλια:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 215)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(533, 34)
        Me.Group_OK_Cancel.TabIndex = 2
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(383, 5)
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
        'Ergazomenoi_Economics_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(547, 255)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Ergazomenoi_Economics_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ergazomenoi_Economics_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ergazomenoi_Economics_Add_Edit"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.DT_Time.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Kin_Code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Hmeromhnia.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Hmeromhnia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Memo_Sxolia As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Spin_Poso As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DT_Hmeromhnia As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Combo_Kin_Code As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DT_Time As DevExpress.XtraEditors.TimeEdit
End Class
