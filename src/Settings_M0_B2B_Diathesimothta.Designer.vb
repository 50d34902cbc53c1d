<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_M0_B2B_Diathesimothta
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_COMBO_Apothikes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.SPIN_Elaxisto_Ypoloipo = New DevExpress.XtraEditors.SpinEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_COMBO_Apothikes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Elaxisto_Ypoloipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.CHK_COMBO_Apothikes)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.SPIN_Elaxisto_Ypoloipo)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(480, 85)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Διαθεσιμότητα Ειδών στο B2B"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Αποθήκες:"
        '
        'CHK_COMBO_Apothikes
        '
        Me.CHK_COMBO_Apothikes.Location = New System.Drawing.Point(115, 29)
        Me.CHK_COMBO_Apothikes.Name = "CHK_COMBO_Apothikes"
        Me.CHK_COMBO_Apothikes.Properties.NullText = "[Επιλέξτε αποθήκες...]"
        Me.CHK_COMBO_Apothikes.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Apothikes.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Ελάχιστο Υπόλοιπο:"
        '
        'SPIN_Elaxisto_Ypoloipo
        '
        Me.SPIN_Elaxisto_Ypoloipo.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SPIN_Elaxisto_Ypoloipo.Location = New System.Drawing.Point(115, 55)
        Me.SPIN_Elaxisto_Ypoloipo.Name = "SPIN_Elaxisto_Ypoloipo"
        Me.SPIN_Elaxisto_Ypoloipo.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Elaxisto_Ypoloipo.TabIndex = 2
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 97)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(480, 34)
        Me.Group_OK_Cancel.TabIndex = 45
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = My.Resources.Resources.cancel_16x16
        Me.BTN_Cancel.Location = New System.Drawing.Point(330, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 3
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = My.Resources.Resources.apply_16x16
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 2
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Settings_M0_B2B_Diathesimothta
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(492, 137)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = My.Resources.Resources.packageproduct_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M0_B2B_Diathesimothta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Διαθεσιμότητα B2B"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.CHK_COMBO_Apothikes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Elaxisto_Ypoloipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_COMBO_Apothikes As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Elaxisto_Ypoloipo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
End Class
