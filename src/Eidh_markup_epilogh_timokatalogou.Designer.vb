<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Eidh_markup_epilogh_timokatalogou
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eidh_markup_epilogh_timokatalogou))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LUE_List = New DevExpress.XtraEditors.LookUpEdit()
        Me.BTN_Exit = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Save = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_List.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LUE_List)
        Me.GroupControl1.Controls.Add(Me.BTN_Exit)
        Me.GroupControl1.Controls.Add(Me.BTN_Save)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(564, 73)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "  Επιλογή"
        '
        'LUE_List
        '
        Me.LUE_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_List.Location = New System.Drawing.Point(70, 37)
        Me.LUE_List.Name = "LUE_List"
        Me.LUE_List.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_List.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_List.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_List.Size = New System.Drawing.Size(420, 20)
        Me.LUE_List.TabIndex = 0
        '
        'BTN_Exit
        '
        Me.BTN_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Exit.ImageOptions.Image = CType(resources.GetObject("BTN_Exit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Exit.Location = New System.Drawing.Point(532, 35)
        Me.BTN_Exit.Name = "BTN_Exit"
        Me.BTN_Exit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Exit.Size = New System.Drawing.Size(21, 24)
        Me.BTN_Exit.TabIndex = 2
        Me.BTN_Exit.ToolTip = "Έξοδος"
        '
        'BTN_Save
        '
        Me.BTN_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Save.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BTN_Save.ImageOptions.Image = CType(resources.GetObject("BTN_Save.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save.Location = New System.Drawing.Point(502, 35)
        Me.BTN_Save.Name = "BTN_Save"
        Me.BTN_Save.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Save.Size = New System.Drawing.Size(21, 24)
        Me.BTN_Save.TabIndex = 1
        Me.BTN_Save.ToolTip = "Καταχώρηση"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Τίτλος :"
        '
        'Eidh_markup_epilogh_timokatalogou
        '
        Me.AcceptButton = Me.BTN_Save
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Exit
        Me.ClientSize = New System.Drawing.Size(572, 81)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Eidh_markup_epilogh_timokatalogou"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Epilogh_Posothtas"
        Me.TopMost = True
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_List.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BTN_Save As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Exit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_List As DevExpress.XtraEditors.LookUpEdit
End Class
