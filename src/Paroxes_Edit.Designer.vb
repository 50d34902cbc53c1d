<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Paroxes_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paroxes_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Paroxh3 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Paroxh2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Paroxh1 = New DevExpress.XtraEditors.TextEdit()
        Me.Chk_Paroxh3 = New DevExpress.XtraEditors.CheckEdit()
        Me.Chk_Paroxh2 = New DevExpress.XtraEditors.CheckEdit()
        Me.Chk_Paroxh1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.TXT_Paroxh3)
        Me.GroupControl1.Controls.Add(Me.TXT_Paroxh2)
        Me.GroupControl1.Controls.Add(Me.TXT_Paroxh1)
        Me.GroupControl1.Controls.Add(Me.Chk_Paroxh3)
        Me.GroupControl1.Controls.Add(Me.Chk_Paroxh2)
        Me.GroupControl1.Controls.Add(Me.Chk_Paroxh1)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(418, 97)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Παροχές"
        '
        'TXT_Paroxh3
        '
        Me.TXT_Paroxh3.Enabled = False
        Me.TXT_Paroxh3.Location = New System.Drawing.Point(94, 73)
        Me.TXT_Paroxh3.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Paroxh3.Name = "TXT_Paroxh3"
        Me.TXT_Paroxh3.Properties.MaxLength = 50
        Me.TXT_Paroxh3.Properties.ReadOnly = True
        Me.TXT_Paroxh3.Size = New System.Drawing.Size(320, 20)
        Me.TXT_Paroxh3.TabIndex = 6
        '
        'TXT_Paroxh2
        '
        Me.TXT_Paroxh2.Enabled = False
        Me.TXT_Paroxh2.Location = New System.Drawing.Point(94, 49)
        Me.TXT_Paroxh2.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Paroxh2.Name = "TXT_Paroxh2"
        Me.TXT_Paroxh2.Properties.MaxLength = 50
        Me.TXT_Paroxh2.Properties.ReadOnly = True
        Me.TXT_Paroxh2.Size = New System.Drawing.Size(320, 20)
        Me.TXT_Paroxh2.TabIndex = 4
        '
        'TXT_Paroxh1
        '
        Me.TXT_Paroxh1.Enabled = False
        Me.TXT_Paroxh1.Location = New System.Drawing.Point(94, 25)
        Me.TXT_Paroxh1.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Paroxh1.Name = "TXT_Paroxh1"
        Me.TXT_Paroxh1.Properties.MaxLength = 50
        Me.TXT_Paroxh1.Properties.ReadOnly = True
        Me.TXT_Paroxh1.Size = New System.Drawing.Size(320, 20)
        Me.TXT_Paroxh1.TabIndex = 2
        '
        'Chk_Paroxh3
        '
        Me.Chk_Paroxh3.Location = New System.Drawing.Point(4, 73)
        Me.Chk_Paroxh3.Margin = New System.Windows.Forms.Padding(2)
        Me.Chk_Paroxh3.Name = "Chk_Paroxh3"
        Me.Chk_Paroxh3.Properties.Caption = "Παροχή 3"
        Me.Chk_Paroxh3.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Chk_Paroxh3.Size = New System.Drawing.Size(87, 20)
        Me.Chk_Paroxh3.TabIndex = 5
        '
        'Chk_Paroxh2
        '
        Me.Chk_Paroxh2.Location = New System.Drawing.Point(4, 49)
        Me.Chk_Paroxh2.Margin = New System.Windows.Forms.Padding(2)
        Me.Chk_Paroxh2.Name = "Chk_Paroxh2"
        Me.Chk_Paroxh2.Properties.Caption = "Παροχή 2"
        Me.Chk_Paroxh2.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Chk_Paroxh2.Size = New System.Drawing.Size(87, 20)
        Me.Chk_Paroxh2.TabIndex = 3
        '
        'Chk_Paroxh1
        '
        Me.Chk_Paroxh1.Location = New System.Drawing.Point(4, 25)
        Me.Chk_Paroxh1.Margin = New System.Windows.Forms.Padding(2)
        Me.Chk_Paroxh1.Name = "Chk_Paroxh1"
        Me.Chk_Paroxh1.Properties.Caption = "Παροχή 1"
        Me.Chk_Paroxh1.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Chk_Paroxh1.Size = New System.Drawing.Size(87, 20)
        Me.Chk_Paroxh1.TabIndex = 1
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 108)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(418, 34)
        Me.Group_OK_Cancel.TabIndex = 47
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(268, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 8
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 7
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Paroxes_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(430, 148)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Paroxes_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Paroxes_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Λεκτικών Παροχών"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.TXT_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Paroxh1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Chk_Paroxh3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Chk_Paroxh2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Chk_Paroxh1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TXT_Paroxh3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Paroxh2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
End Class
