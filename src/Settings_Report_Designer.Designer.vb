<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Report_Designer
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
        Me.Grid_Data = New DevExpress.XtraGrid.GridControl()
        Me.GV_Data = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Group_Buttons = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Design = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Preview = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.Grid_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Buttons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid_Data
        '
        Me.Grid_Data.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_Data.Location = New System.Drawing.Point(0, 0)
        Me.Grid_Data.MainView = Me.GV_Data
        Me.Grid_Data.Name = "Grid_Data"
        Me.Grid_Data.Size = New System.Drawing.Size(800, 416)
        Me.Grid_Data.TabIndex = 0
        Me.Grid_Data.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Data})
        '
        'GV_Data
        '
        Me.GV_Data.GridControl = Me.Grid_Data
        Me.GV_Data.Name = "GV_Data"
        Me.GV_Data.OptionsBehavior.Editable = False
        Me.GV_Data.OptionsView.ShowGroupPanel = False
        '
        'Group_Buttons
        '
        Me.Group_Buttons.Controls.Add(Me.BTN_Cancel)
        Me.Group_Buttons.Controls.Add(Me.BTN_Preview)
        Me.Group_Buttons.Controls.Add(Me.BTN_Design)
        Me.Group_Buttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Group_Buttons.Location = New System.Drawing.Point(0, 416)
        Me.Group_Buttons.Name = "Group_Buttons"
        Me.Group_Buttons.ShowCaption = False
        Me.Group_Buttons.Size = New System.Drawing.Size(800, 34)
        Me.Group_Buttons.TabIndex = 1
        '
        'BTN_Design
        '
        Me.BTN_Design.ImageOptions.Image = My.Resources.Resources.report_16x16
        Me.BTN_Design.Location = New System.Drawing.Point(5, 5)
        Me.BTN_Design.Name = "BTN_Design"
        Me.BTN_Design.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Design.TabIndex = 0
        Me.BTN_Design.Text = "Σχεδίαση Μακέτας"
        '
        'BTN_Preview
        '
        Me.BTN_Preview.ImageOptions.Image = My.Resources.Resources.monthview_16x16
        Me.BTN_Preview.Location = New System.Drawing.Point(155, 5)
        Me.BTN_Preview.Name = "BTN_Preview"
        Me.BTN_Preview.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Preview.TabIndex = 1
        Me.BTN_Preview.Text = "Προεπισκόπηση"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = My.Resources.Resources.cancel_16x16
        Me.BTN_Cancel.Location = New System.Drawing.Point(650, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'Settings_Report_Designer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Grid_Data)
        Me.Controls.Add(Me.Group_Buttons)
        Me.IconOptions.Image = My.Resources.Resources.report_16x16
        Me.Name = "Settings_Report_Designer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Σχεδίαση Μακέτας"
        CType(Me.Grid_Data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Buttons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid_Data As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_Data As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Group_Buttons As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Design As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Preview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
End Class
