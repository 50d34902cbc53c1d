<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Eidh_Sysxetizomena_Eidh_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eidh_Sysxetizomena_Eidh_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GLUE_Eidh_Kyrio = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwd_Kyrio = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Remove = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Add = New DevExpress.XtraEditors.SimpleButton()
        Me.GLUE_Eidh_Sysxetizomeno = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GV_Kartela_Synoptikh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwd_Sysxetizomeno = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GLUE_Eidh_Kyrio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Kyrio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GLUE_Eidh_Sysxetizomeno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Sysxetizomeno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.GLUE_Eidh_Kyrio)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Kyrio)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1014, 52)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Κύριο Είδος"
        '
        'GLUE_Eidh_Kyrio
        '
        Me.GLUE_Eidh_Kyrio.Location = New System.Drawing.Point(232, 26)
        Me.GLUE_Eidh_Kyrio.Name = "GLUE_Eidh_Kyrio"
        Me.GLUE_Eidh_Kyrio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Eidh_Kyrio.Properties.PopupView = Me.GridLookUpEdit1View
        Me.GLUE_Eidh_Kyrio.Size = New System.Drawing.Size(777, 20)
        Me.GLUE_Eidh_Kyrio.TabIndex = 205
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl9.TabIndex = 202
        Me.LabelControl9.Text = "Είδος Αποθήκης (ERP):"
        '
        'TXT_Kwd_Kyrio
        '
        Me.TXT_Kwd_Kyrio.EditValue = ""
        Me.TXT_Kwd_Kyrio.Enabled = False
        Me.TXT_Kwd_Kyrio.Location = New System.Drawing.Point(150, 26)
        Me.TXT_Kwd_Kyrio.Name = "TXT_Kwd_Kyrio"
        Me.TXT_Kwd_Kyrio.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Kyrio.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwd_Kyrio.Properties.ReadOnly = True
        Me.TXT_Kwd_Kyrio.Size = New System.Drawing.Size(76, 20)
        Me.TXT_Kwd_Kyrio.TabIndex = 204
        Me.TXT_Kwd_Kyrio.TabStop = False
        Me.TXT_Kwd_Kyrio.ToolTip = "Κωδικός Είδους Αποθήκης"
        Me.TXT_Kwd_Kyrio.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 460)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1014, 34)
        Me.Group_OK_Cancel.TabIndex = 2
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(864, 5)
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
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.BTN_Remove)
        Me.GroupControl2.Controls.Add(Me.BTN_Add)
        Me.GroupControl2.Controls.Add(Me.GLUE_Eidh_Sysxetizomeno)
        Me.GroupControl2.Controls.Add(Me.Grid_List)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.TXT_Kwd_Sysxetizomeno)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 64)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1014, 390)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "Συσχετιζόμενα Είδη"
        '
        'BTN_Remove
        '
        Me.BTN_Remove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Remove.ImageOptions.Image = CType(resources.GetObject("BTN_Remove.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Remove.Location = New System.Drawing.Point(986, 26)
        Me.BTN_Remove.Name = "BTN_Remove"
        Me.BTN_Remove.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Remove.Size = New System.Drawing.Size(21, 23)
        Me.BTN_Remove.TabIndex = 210
        Me.BTN_Remove.Tag = "Dek"
        Me.BTN_Remove.ToolTip = "Αναζήτηση Αρχείου (Για επισύναψη)"
        '
        'BTN_Add
        '
        Me.BTN_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Add.ImageOptions.Image = CType(resources.GetObject("BTN_Add.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Add.Location = New System.Drawing.Point(959, 26)
        Me.BTN_Add.Name = "BTN_Add"
        Me.BTN_Add.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Add.Size = New System.Drawing.Size(21, 23)
        Me.BTN_Add.TabIndex = 211
        Me.BTN_Add.Tag = "Dek"
        Me.BTN_Add.ToolTip = "Αναζήτηση Αρχείου (Για επισύναψη)"
        '
        'GLUE_Eidh_Sysxetizomeno
        '
        Me.GLUE_Eidh_Sysxetizomeno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GLUE_Eidh_Sysxetizomeno.Location = New System.Drawing.Point(232, 27)
        Me.GLUE_Eidh_Sysxetizomeno.Name = "GLUE_Eidh_Sysxetizomeno"
        Me.GLUE_Eidh_Sysxetizomeno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Eidh_Sysxetizomeno.Properties.PopupView = Me.GridView1
        Me.GLUE_Eidh_Sysxetizomeno.Size = New System.Drawing.Size(721, 20)
        Me.GLUE_Eidh_Sysxetizomeno.TabIndex = 209
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Grid_List.Location = New System.Drawing.Point(2, 52)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1010, 336)
        Me.Grid_List.TabIndex = 208
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List, Me.GV_Kartela_Synoptikh})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'GV_Kartela_Synoptikh
        '
        Me.GV_Kartela_Synoptikh.DetailHeight = 359
        Me.GV_Kartela_Synoptikh.GridControl = Me.Grid_List
        Me.GV_Kartela_Synoptikh.Name = "GV_Kartela_Synoptikh"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl1.TabIndex = 205
        Me.LabelControl1.Text = "Είδος Αποθήκης (ERP):"
        '
        'TXT_Kwd_Sysxetizomeno
        '
        Me.TXT_Kwd_Sysxetizomeno.EditValue = ""
        Me.TXT_Kwd_Sysxetizomeno.Enabled = False
        Me.TXT_Kwd_Sysxetizomeno.Location = New System.Drawing.Point(150, 27)
        Me.TXT_Kwd_Sysxetizomeno.Name = "TXT_Kwd_Sysxetizomeno"
        Me.TXT_Kwd_Sysxetizomeno.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Sysxetizomeno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwd_Sysxetizomeno.Properties.ReadOnly = True
        Me.TXT_Kwd_Sysxetizomeno.Size = New System.Drawing.Size(76, 20)
        Me.TXT_Kwd_Sysxetizomeno.TabIndex = 207
        Me.TXT_Kwd_Sysxetizomeno.TabStop = False
        Me.TXT_Kwd_Sysxetizomeno.ToolTip = "Κωδικός Είδους Αποθήκης"
        Me.TXT_Kwd_Sysxetizomeno.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Eidh_Sysxetizomena_Eidh_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1026, 500)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Eidh_Sysxetizomena_Eidh_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Eidh_Sysxetizomena_Eidh_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Νέα Κίνηση"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GLUE_Eidh_Kyrio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Kyrio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GLUE_Eidh_Sysxetizomeno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Kartela_Synoptikh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Sysxetizomeno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
  Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
  Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
  Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
  Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TXT_Kwd_Kyrio As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TXT_Kwd_Sysxetizomeno As DevExpress.XtraEditors.TextEdit
  Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
  Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
  Friend WithEvents GV_Kartela_Synoptikh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
  Friend WithEvents GLUE_Eidh_Kyrio As DevExpress.XtraEditors.GridLookUpEdit
  Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents GLUE_Eidh_Sysxetizomeno As DevExpress.XtraEditors.GridLookUpEdit
  Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents BTN_Remove As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents BTN_Add As DevExpress.XtraEditors.SimpleButton
End Class
