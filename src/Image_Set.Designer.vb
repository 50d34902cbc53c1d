<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Image_Set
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
        Me.Image_Gallery = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.GalleryControlClient1 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.GalleryControlClient3 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Kathgories = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Save = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.Image_Gallery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Image_Gallery.SuspendLayout()
        CType(Me.LUE_Kathgories.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Image_Gallery
        '
        Me.Image_Gallery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Image_Gallery.Controls.Add(Me.GalleryControlClient1)
        Me.Image_Gallery.Gallery.ImageSize = New System.Drawing.Size(100, 100)
        Me.Image_Gallery.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.Multiple
        Me.Image_Gallery.Gallery.OptionsImageLoad.AnimationType = DevExpress.Utils.ImageContentAnimationType.FadeIn
        Me.Image_Gallery.Gallery.OptionsImageLoad.AsyncLoad = True
        Me.Image_Gallery.Gallery.ScaleImages = DevExpress.Utils.DefaultBoolean.[True]
        Me.Image_Gallery.Gallery.ShowItemText = True
        Me.Image_Gallery.Location = New System.Drawing.Point(5, 52)
        Me.Image_Gallery.Name = "Image_Gallery"
        Me.Image_Gallery.Size = New System.Drawing.Size(845, 351)
        Me.Image_Gallery.TabIndex = 0
        Me.Image_Gallery.Text = "GalleryControl1"
        '
        'GalleryControlClient1
        '
        Me.GalleryControlClient1.GalleryControl = Me.Image_Gallery
        Me.GalleryControlClient1.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient1.Size = New System.Drawing.Size(824, 347)
        '
        'GalleryControlClient3
        '
        Me.GalleryControlClient3.GalleryControl = Nothing
        Me.GalleryControlClient3.Location = New System.Drawing.Point(0, 0)
        Me.GalleryControlClient3.Size = New System.Drawing.Size(0, 0)
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Κατηγορία:"
        '
        'LUE_Kathgories
        '
        Me.LUE_Kathgories.Location = New System.Drawing.Point(64, 26)
        Me.LUE_Kathgories.Name = "LUE_Kathgories"
        Me.LUE_Kathgories.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.LUE_Kathgories.Size = New System.Drawing.Size(786, 20)
        Me.LUE_Kathgories.TabIndex = 4
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_Save)
        Me.GroupControl1.Controls.Add(Me.BTN_Cancel)
        Me.GroupControl1.Controls.Add(Me.Image_Gallery)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LUE_Kathgories)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(855, 438)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "Επιλογή Εικόνας"
        '
        'BTN_Save
        '
        Me.BTN_Save.ImageOptions.Image = My.Resources.Resources.apply_16x16
        Me.BTN_Save.Location = New System.Drawing.Point(5, 408)
        Me.BTN_Save.Name = "BTN_Save"
        Me.BTN_Save.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Save.TabIndex = 5
        Me.BTN_Save.Text = "Επιλογή"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = My.Resources.Resources.selectall_16x16
        Me.BTN_Cancel.Location = New System.Drawing.Point(705, 408)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 0
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'Image_Set
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(864, 446)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Image_Set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apothikh_Eidh_Set_Image"
        Me.TopMost = True
        CType(Me.Image_Gallery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Image_Gallery.ResumeLayout(False)
        CType(Me.LUE_Kathgories.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Image_Gallery As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient1 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents GalleryControlClient3 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Kathgories As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Save As DevExpress.XtraEditors.SimpleButton
End Class
