<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_M1_B2B_Settings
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
        Me.CHK_COMBO_Ypoomades_Akoustikwn = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_STX_RIC = New DevExpress.XtraEditors.LookUpEdit()
        Me.CHK_COMBO_RIC_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LUE_STX_Custom = New DevExpress.XtraEditors.LookUpEdit()
        Me.CHK_COMBO_Custom_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LUE_STX_BTE = New DevExpress.XtraEditors.LookUpEdit()
        Me.CHK_COMBO_BTE_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LUE_STX_RIC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_RIC_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_STX_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Custom_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_STX_BTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_BTE_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.CHK_COMBO_Ypoomades_Akoustikwn)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(620, 60)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Ακουστικά"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Υποομάδες Ακουστικών:"
        '
        'CHK_COMBO_Ypoomades_Akoustikwn
        '
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Location = New System.Drawing.Point(130, 29)
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Name = "CHK_COMBO_Ypoomades_Akoustikwn"
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties.NullText = "[Επιλέξτε υποομάδες...]"
        Me.CHK_COMBO_Ypoomades_Akoustikwn.Size = New System.Drawing.Size(480, 20)
        Me.CHK_COMBO_Ypoomades_Akoustikwn.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LUE_STX_RIC)
        Me.GroupControl2.Controls.Add(Me.CHK_COMBO_RIC_Times)
        Me.GroupControl2.Controls.Add(Me.LUE_STX_Custom)
        Me.GroupControl2.Controls.Add(Me.CHK_COMBO_Custom_Times)
        Me.GroupControl2.Controls.Add(Me.LUE_STX_BTE)
        Me.GroupControl2.Controls.Add(Me.CHK_COMBO_BTE_Times)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 72)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(620, 125)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Τεχνικό Χαρακτηριστικό που δηλώνει τον Τύπο Ακουστικού"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(70, 28)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Text = "Τεχνικό Χαρακτηριστικό"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(300, 28)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Text = "Τιμές"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 49)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "RIC:"
        '
        'LUE_STX_RIC
        '
        Me.LUE_STX_RIC.Location = New System.Drawing.Point(70, 46)
        Me.LUE_STX_RIC.Name = "LUE_STX_RIC"
        Me.LUE_STX_RIC.Properties.NullText = "[Χωρίς Χαρακτηριστικό]"
        Me.LUE_STX_RIC.Size = New System.Drawing.Size(220, 20)
        Me.LUE_STX_RIC.TabIndex = 2
        '
        'CHK_COMBO_RIC_Times
        '
        Me.CHK_COMBO_RIC_Times.Location = New System.Drawing.Point(300, 46)
        Me.CHK_COMBO_RIC_Times.Name = "CHK_COMBO_RIC_Times"
        Me.CHK_COMBO_RIC_Times.Properties.NullText = "[Χωρίς Τιμές]"
        Me.CHK_COMBO_RIC_Times.Size = New System.Drawing.Size(310, 20)
        Me.CHK_COMBO_RIC_Times.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 75)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Custom:"
        '
        'LUE_STX_Custom
        '
        Me.LUE_STX_Custom.Location = New System.Drawing.Point(70, 72)
        Me.LUE_STX_Custom.Name = "LUE_STX_Custom"
        Me.LUE_STX_Custom.Properties.NullText = "[Χωρίς Χαρακτηριστικό]"
        Me.LUE_STX_Custom.Size = New System.Drawing.Size(220, 20)
        Me.LUE_STX_Custom.TabIndex = 4
        '
        'CHK_COMBO_Custom_Times
        '
        Me.CHK_COMBO_Custom_Times.Location = New System.Drawing.Point(300, 72)
        Me.CHK_COMBO_Custom_Times.Name = "CHK_COMBO_Custom_Times"
        Me.CHK_COMBO_Custom_Times.Properties.NullText = "[Χωρίς Τιμές]"
        Me.CHK_COMBO_Custom_Times.Size = New System.Drawing.Size(310, 20)
        Me.CHK_COMBO_Custom_Times.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 101)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "BTE:"
        '
        'LUE_STX_BTE
        '
        Me.LUE_STX_BTE.Location = New System.Drawing.Point(70, 98)
        Me.LUE_STX_BTE.Name = "LUE_STX_BTE"
        Me.LUE_STX_BTE.Properties.NullText = "[Χωρίς Χαρακτηριστικό]"
        Me.LUE_STX_BTE.Size = New System.Drawing.Size(220, 20)
        Me.LUE_STX_BTE.TabIndex = 6
        '
        'CHK_COMBO_BTE_Times
        '
        Me.CHK_COMBO_BTE_Times.Location = New System.Drawing.Point(300, 98)
        Me.CHK_COMBO_BTE_Times.Name = "CHK_COMBO_BTE_Times"
        Me.CHK_COMBO_BTE_Times.Properties.NullText = "[Χωρίς Τιμές]"
        Me.CHK_COMBO_BTE_Times.Size = New System.Drawing.Size(310, 20)
        Me.CHK_COMBO_BTE_Times.TabIndex = 7
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 203)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(620, 34)
        Me.Group_OK_Cancel.TabIndex = 45
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = My.Resources.Resources.cancel_16x16
        Me.BTN_Cancel.Location = New System.Drawing.Point(470, 5)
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
        'Settings_M1_B2B_Settings
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(632, 243)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = My.Resources.Resources.properties_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M1_B2B_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Γενικές Ρυθμίσεις B2B"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.CHK_COMBO_Ypoomades_Akoustikwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.LUE_STX_RIC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_RIC_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_STX_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Custom_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_STX_BTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_BTE_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_COMBO_Ypoomades_Akoustikwn As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_STX_RIC As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CHK_COMBO_RIC_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LUE_STX_Custom As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CHK_COMBO_Custom_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LUE_STX_BTE As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CHK_COMBO_BTE_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
End Class
