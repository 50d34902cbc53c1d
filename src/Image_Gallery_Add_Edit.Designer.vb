<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Image_Gallery_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Image_Gallery_Add_Edit))
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Kathgoria = New DevExpress.XtraEditors.LookUpEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.TXT_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Kathgoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LUE_Kathgoria)
        Me.GroupControl2.Controls.Add(Me.PictureEdit1)
        Me.GroupControl2.Controls.Add(Me.TXT_Perigrafh)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(587, 423)
        Me.GroupControl2.TabIndex = 18
        Me.GroupControl2.Text = "GroupControl2"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(68, 345)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "* Νέο *"
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(513, 20)
        Me.TXT_Kwdikos.TabIndex = 49
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(6, 400)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "Κατηγορία:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(6, 374)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl2.TabIndex = 21
        Me.LabelControl2.Text = "Περιγραφή:"
        '
        'LUE_Kathgoria
        '
        Me.LUE_Kathgoria.Location = New System.Drawing.Point(68, 397)
        Me.LUE_Kathgoria.Name = "LUE_Kathgoria"
        Me.LUE_Kathgoria.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.LUE_Kathgoria.Size = New System.Drawing.Size(513, 20)
        Me.LUE_Kathgoria.TabIndex = 24
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(6, 6)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowEditMenuItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.ShowMenu = False
        Me.PictureEdit1.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit1.Size = New System.Drawing.Size(575, 333)
        Me.PictureEdit1.TabIndex = 48
        Me.PictureEdit1.ToolTip = "Κάντε Click για να φορτώσετε ή να αλλάξετε εικόνα"
        Me.PictureEdit1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.PictureEdit1.ToolTipTitle = "Εικόνα"
        '
        'TXT_Perigrafh
        '
        Me.TXT_Perigrafh.Location = New System.Drawing.Point(68, 371)
        Me.TXT_Perigrafh.Name = "TXT_Perigrafh"
        Me.TXT_Perigrafh.Size = New System.Drawing.Size(513, 20)
        Me.TXT_Perigrafh.TabIndex = 22
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(6, 348)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 21
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 435)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(587, 34)
        Me.Group_OK_Cancel.TabIndex = 47
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(437, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 16
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 15
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Image_Gallery_Add_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 475)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Image_Gallery_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προσθήκη / Τροποποίηση Εικόνας"
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Kathgoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Kathgoria As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Perigrafh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
End Class
