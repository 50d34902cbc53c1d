<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Doctors_Economics_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Doctors_Economics_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LUE_Asthenhs = New DevExpress.XtraEditors.LookUpEdit()
        Me.Combo_Kin_Code = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TE_Time = New DevExpress.XtraEditors.TimeEdit()
        Me.Spin_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Temaxia = New DevExpress.XtraEditors.SpinEdit()
        Me.Combo_Typos = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DT_Hmeromhnia = New DevExpress.XtraEditors.DateEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Asthenhs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Kin_Code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TE_Time.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Temaxia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Typos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LUE_Asthenhs)
        Me.GroupControl1.Controls.Add(Me.Combo_Kin_Code)
        Me.GroupControl1.Controls.Add(Me.TE_Time)
        Me.GroupControl1.Controls.Add(Me.Spin_Poso)
        Me.GroupControl1.Controls.Add(Me.Spin_Temaxia)
        Me.GroupControl1.Controls.Add(Me.Combo_Typos)
        Me.GroupControl1.Controls.Add(Me.DT_Hmeromhnia)
        Me.GroupControl1.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 9)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(800, 371)
        Me.GroupControl1.TabIndex = 42
        Me.GroupControl1.Text = "Στοιχεία Κίνησης"
        '
        'LUE_Asthenhs
        '
        Me.LUE_Asthenhs.Location = New System.Drawing.Point(246, 190)
        Me.LUE_Asthenhs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LUE_Asthenhs.Name = "LUE_Asthenhs"
        Me.LUE_Asthenhs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Asthenhs.Properties.NullText = "[Δεν έχετε επιλέξει Ασθενή...]"
        Me.LUE_Asthenhs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
        Me.LUE_Asthenhs.Size = New System.Drawing.Size(543, 26)
        Me.LUE_Asthenhs.TabIndex = 10
        '
        'Combo_Kin_Code
        '
        Me.Combo_Kin_Code.EditValue = "[Δεν έχετε επιλέξει Κατηγορία Κίνησης...]"
        Me.Combo_Kin_Code.Location = New System.Drawing.Point(248, 114)
        Me.Combo_Kin_Code.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Combo_Kin_Code.Name = "Combo_Kin_Code"
        Me.Combo_Kin_Code.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Kin_Code.Properties.DropDownRows = 2
        Me.Combo_Kin_Code.Properties.Items.AddRange(New Object() {"Πίστωση", "Χρέωση"})
        Me.Combo_Kin_Code.Properties.NullText = "Δεν έχετε επιλέξει Κατηγορία Κίνησης..."
        Me.Combo_Kin_Code.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Kin_Code.Size = New System.Drawing.Size(543, 26)
        Me.Combo_Kin_Code.TabIndex = 4
        '
        'TE_Time
        '
        Me.TE_Time.EditValue = New Date(2023, 2, 10, 0, 0, 0, 0)
        Me.TE_Time.Location = New System.Drawing.Point(684, 76)
        Me.TE_Time.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TE_Time.Name = "TE_Time"
        Me.TE_Time.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TE_Time.Properties.MaskSettings.Set("mask", "HH:mm")
        Me.TE_Time.Size = New System.Drawing.Size(106, 28)
        Me.TE_Time.TabIndex = 3
        '
        'Spin_Poso
        '
        Me.Spin_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Poso.Location = New System.Drawing.Point(246, 152)
        Me.Spin_Poso.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Spin_Poso.Name = "Spin_Poso"
        Me.Spin_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Poso.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Poso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Poso.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Poso.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Poso.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Poso.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Poso.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Poso.Size = New System.Drawing.Size(543, 28)
        Me.Spin_Poso.TabIndex = 5
        '
        'Spin_Temaxia
        '
        Me.Spin_Temaxia.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Temaxia.Location = New System.Drawing.Point(684, 228)
        Me.Spin_Temaxia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Spin_Temaxia.Name = "Spin_Temaxia"
        Me.Spin_Temaxia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Temaxia.Properties.EditFormat.FormatString = "n0"
        Me.Spin_Temaxia.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Temaxia.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Temaxia.Properties.MaskSettings.Set("mask", "n0")
        Me.Spin_Temaxia.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Spin_Temaxia.Size = New System.Drawing.Size(106, 28)
        Me.Spin_Temaxia.TabIndex = 8
        '
        'Combo_Typos
        '
        Me.Combo_Typos.EditValue = "[Δεν έχετε επιλέξει Τύπο...]"
        Me.Combo_Typos.Location = New System.Drawing.Point(248, 228)
        Me.Combo_Typos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Combo_Typos.Name = "Combo_Typos"
        Me.Combo_Typos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Typos.Properties.DropDownRows = 2
        Me.Combo_Typos.Properties.Items.AddRange(New Object() {"Γνωμάτευση", "Ακουστικό"})
        Me.Combo_Typos.Properties.NullText = "Δεν έχετε επιλέξει Τύπο..."
        Me.Combo_Typos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Typos.Size = New System.Drawing.Size(428, 26)
        Me.Combo_Typos.TabIndex = 7
        '
        'DT_Hmeromhnia
        '
        Me.DT_Hmeromhnia.EditValue = Nothing
        Me.DT_Hmeromhnia.Location = New System.Drawing.Point(248, 76)
        Me.DT_Hmeromhnia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DT_Hmeromhnia.Name = "DT_Hmeromhnia"
        Me.DT_Hmeromhnia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hmeromhnia.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hmeromhnia.Size = New System.Drawing.Size(428, 26)
        Me.DT_Hmeromhnia.TabIndex = 2
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.Location = New System.Drawing.Point(248, 266)
        Me.Memo_Sxolia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 1000
        Me.Memo_Sxolia.Size = New System.Drawing.Size(543, 96)
        Me.Memo_Sxolia.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 42)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Κωδικός Κίνησης:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 80)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 19)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Ημερομηνία:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 194)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 19)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Στοιχεία Ασθενούς:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(248, 38)
        Me.TXT_Kwdikos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(543, 26)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 118)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Κατηγορία Κίνησης:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 232)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 19)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Τύπος / Τεμάχια:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ποσό:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 269)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 19)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Σχόλια:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(9, 389)
        Me.Group_OK_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(800, 50)
        Me.Group_OK_Cancel.TabIndex = 45
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(574, 7)
        Me.BTN_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(218, 35)
        Me.BTN_Cancel.TabIndex = 22
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(8, 7)
        Me.BTN_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(218, 35)
        Me.BTN_OK.TabIndex = 10
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Doctors_Economics_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(820, 449)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Doctors_Economics_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Doctors_Economics_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Doctors_Economics_Add_Edit"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Asthenhs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Kin_Code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TE_Time.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Temaxia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Typos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label7 As Label
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Spin_Poso As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Temaxia As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Combo_Typos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DT_Hmeromhnia As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Combo_Kin_Code As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TE_Time As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Asthenhs As DevExpress.XtraEditors.LookUpEdit
End Class
