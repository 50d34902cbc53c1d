<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_M1_Ekmageia_Parts_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_M1_Ekmageia_Parts_Edit))
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_3 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Megafwna_STX2 = New DevExpress.XtraEditors.CheckEdit()
        Me.GLUE_Ypoomades_Megafwnwn = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Megafwna_STX1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GLUE_Megafwna_STX1 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CHK_COMBO_Megafwna_STX2_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_COMBO_Megafwna_STX1_Times = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.GLUE_Megafwna_STX2 = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Spin_Ekptwsh = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.Group_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_3.SuspendLayout()
        CType(Me.CHK_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Ypoomades_Megafwnwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Megafwna_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_COMBO_Megafwna_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Spin_Ekptwsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(5, 172)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(800, 34)
        Me.Group_OK_Cancel.TabIndex = 1
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(648, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 6
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.checkbox_16x16
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 5
        Me.BTN_OK.Text = "Αποθήκευση"
        '
        'Group_3
        '
        Me.Group_3.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_3.Appearance.Options.UseBorderColor = True
        Me.Group_3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_3.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_3.Controls.Add(Me.CHK_Megafwna_STX2)
        Me.Group_3.Controls.Add(Me.GLUE_Ypoomades_Megafwnwn)
        Me.Group_3.Controls.Add(Me.LabelControl2)
        Me.Group_3.Controls.Add(Me.CHK_Megafwna_STX1)
        Me.Group_3.Controls.Add(Me.GLUE_Megafwna_STX1)
        Me.Group_3.Controls.Add(Me.CHK_COMBO_Megafwna_STX2_Times)
        Me.Group_3.Controls.Add(Me.LabelControl4)
        Me.Group_3.Controls.Add(Me.CHK_COMBO_Megafwna_STX1_Times)
        Me.Group_3.Controls.Add(Me.GLUE_Megafwna_STX2)
        Me.Group_3.Controls.Add(Me.LabelControl5)
        Me.Group_3.Location = New System.Drawing.Point(5, 6)
        Me.Group_3.Name = "Group_3"
        Me.Group_3.Size = New System.Drawing.Size(800, 103)
        Me.Group_3.TabIndex = 15
        Me.Group_3.Text = "Προσδιορισμός Συμβατών Parts"
        '
        'CHK_Megafwna_STX2
        '
        Me.CHK_Megafwna_STX2.Location = New System.Drawing.Point(191, 78)
        Me.CHK_Megafwna_STX2.Name = "CHK_Megafwna_STX2"
        Me.CHK_Megafwna_STX2.Properties.Caption = ""
        Me.CHK_Megafwna_STX2.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Megafwna_STX2.TabIndex = 15
        '
        'GLUE_Ypoomades_Megafwnwn
        '
        Me.GLUE_Ypoomades_Megafwnwn.Location = New System.Drawing.Point(215, 26)
        Me.GLUE_Ypoomades_Megafwnwn.Name = "GLUE_Ypoomades_Megafwnwn"
        Me.GLUE_Ypoomades_Megafwnwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Ypoomades_Megafwnwn.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Ypoomades_Megafwnwn.Properties.PopupView = Me.GridView1
        Me.GLUE_Ypoomades_Megafwnwn.Size = New System.Drawing.Size(580, 20)
        Me.GLUE_Ypoomades_Megafwnwn.TabIndex = 3
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Υποομάδα Μεγαφώνων:"
        '
        'CHK_Megafwna_STX1
        '
        Me.CHK_Megafwna_STX1.Location = New System.Drawing.Point(191, 52)
        Me.CHK_Megafwna_STX1.Name = "CHK_Megafwna_STX1"
        Me.CHK_Megafwna_STX1.Properties.Caption = ""
        Me.CHK_Megafwna_STX1.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Megafwna_STX1.TabIndex = 15
        '
        'GLUE_Megafwna_STX1
        '
        Me.GLUE_Megafwna_STX1.Location = New System.Drawing.Point(215, 52)
        Me.GLUE_Megafwna_STX1.Name = "GLUE_Megafwna_STX1"
        Me.GLUE_Megafwna_STX1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Megafwna_STX1.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Megafwna_STX1.Properties.PopupView = Me.GridView2
        Me.GLUE_Megafwna_STX1.Properties.ReadOnly = True
        Me.GLUE_Megafwna_STX1.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Megafwna_STX1.TabIndex = 3
        Me.GLUE_Megafwna_STX1.Tag = "1"
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'CHK_COMBO_Megafwna_STX2_Times
        '
        Me.CHK_COMBO_Megafwna_STX2_Times.EditValue = ""
        Me.CHK_COMBO_Megafwna_STX2_Times.Location = New System.Drawing.Point(440, 78)
        Me.CHK_COMBO_Megafwna_STX2_Times.Name = "CHK_COMBO_Megafwna_STX2_Times"
        Me.CHK_COMBO_Megafwna_STX2_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Megafwna_STX2_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Megafwna_STX2_Times.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Τεχνικό Χαρακτηριστικό 1 / Τιμές:"
        '
        'CHK_COMBO_Megafwna_STX1_Times
        '
        Me.CHK_COMBO_Megafwna_STX1_Times.EditValue = ""
        Me.CHK_COMBO_Megafwna_STX1_Times.Location = New System.Drawing.Point(440, 52)
        Me.CHK_COMBO_Megafwna_STX1_Times.Name = "CHK_COMBO_Megafwna_STX1_Times"
        Me.CHK_COMBO_Megafwna_STX1_Times.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = True
        Me.CHK_COMBO_Megafwna_STX1_Times.Size = New System.Drawing.Size(355, 20)
        Me.CHK_COMBO_Megafwna_STX1_Times.TabIndex = 2
        '
        'GLUE_Megafwna_STX2
        '
        Me.GLUE_Megafwna_STX2.Location = New System.Drawing.Point(215, 78)
        Me.GLUE_Megafwna_STX2.Name = "GLUE_Megafwna_STX2"
        Me.GLUE_Megafwna_STX2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Megafwna_STX2.Properties.NullText = "[Χωρίς Επιλογή]"
        Me.GLUE_Megafwna_STX2.Properties.PopupView = Me.GridView4
        Me.GLUE_Megafwna_STX2.Properties.ReadOnly = True
        Me.GLUE_Megafwna_STX2.Size = New System.Drawing.Size(219, 20)
        Me.GLUE_Megafwna_STX2.TabIndex = 3
        Me.GLUE_Megafwna_STX2.Tag = "2"
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Τεχνικό Χαρακτηριστικό 2 / Τιμές:"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Spin_Ekptwsh)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 115)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(800, 51)
        Me.GroupControl2.TabIndex = 17
        Me.GroupControl2.Text = "Έκπτωση Συμβατών Parts (Κατά την επιλογή τους σε κατασκευή Εκμαγείου / Κελύφους"
        '
        'Spin_Ekptwsh
        '
        Me.Spin_Ekptwsh.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Ekptwsh.Location = New System.Drawing.Point(215, 26)
        Me.Spin_Ekptwsh.Name = "Spin_Ekptwsh"
        Me.Spin_Ekptwsh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Ekptwsh.Properties.DisplayFormat.FormatString = "P"
        Me.Spin_Ekptwsh.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Ekptwsh.Properties.MaskSettings.Set("mask", "P")
        Me.Spin_Ekptwsh.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Ekptwsh.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Ekptwsh.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Ekptwsh.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Spin_Ekptwsh.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Ekptwsh.Size = New System.Drawing.Size(580, 20)
        Me.Spin_Ekptwsh.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(150, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Έκπτωση (Επί Τιμοκαταλόγου):"
        '
        'Settings_M1_Ekmageia_Parts_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(811, 212)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.initialstate_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M1_Ekmageia_Parts_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Συμβατών Parts"
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.Group_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_3.ResumeLayout(False)
        Me.Group_3.PerformLayout()
        CType(Me.CHK_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Ypoomades_Megafwnwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Megafwna_STX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Megafwna_STX2_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_COMBO_Megafwna_STX1_Times.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Megafwna_STX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.Spin_Ekptwsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Group_3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CHK_Megafwna_STX2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GLUE_Ypoomades_Megafwnwn As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Megafwna_STX1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GLUE_Megafwna_STX1 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CHK_COMBO_Megafwna_STX2_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_COMBO_Megafwna_STX1_Times As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents GLUE_Megafwna_STX2 As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Spin_Ekptwsh As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
End Class
