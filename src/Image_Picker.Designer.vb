<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Image_Picker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Image_Picker))
        Me.LAB_Max = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Image_New = New DevExpress.XtraEditors.SimpleButton()
        Me.LAB_Min = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Original_Size = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Fit = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Image_Resize_To_Default = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.BTN_Image_Load = New DevExpress.XtraEditors.SimpleButton()
        Me.LAB_Diastash = New DevExpress.XtraEditors.LabelControl()
        Me.TrackBar_Image = New DevExpress.XtraEditors.TrackBarControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Image.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LAB_Max
        '
        Me.LAB_Max.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAB_Max.Appearance.Options.UseTextOptions = True
        Me.LAB_Max.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LAB_Max.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Max.Location = New System.Drawing.Point(784, 511)
        Me.LAB_Max.Name = "LAB_Max"
        Me.LAB_Max.Size = New System.Drawing.Size(26, 13)
        Me.LAB_Max.TabIndex = 24
        Me.LAB_Max.Text = "1"
        '
        'BTN_Image_New
        '
        Me.BTN_Image_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Image_New.ImageOptions.Image = CType(resources.GetObject("BTN_Image_New.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Image_New.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Image_New.Location = New System.Drawing.Point(6, 476)
        Me.BTN_Image_New.Name = "BTN_Image_New"
        Me.BTN_Image_New.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Image_New.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False
        Me.BTN_Image_New.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Image_New.TabIndex = 2
        Me.BTN_Image_New.ToolTip = "Αρχικοποίηση πλαισίου"
        Me.BTN_Image_New.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Image_New.ToolTipTitle = "Εικόνα"
        '
        'LAB_Min
        '
        Me.LAB_Min.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LAB_Min.Appearance.Options.UseTextOptions = True
        Me.LAB_Min.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LAB_Min.Location = New System.Drawing.Point(7, 511)
        Me.LAB_Min.Name = "LAB_Min"
        Me.LAB_Min.Size = New System.Drawing.Size(6, 13)
        Me.LAB_Min.TabIndex = 25
        Me.LAB_Min.Text = "1"
        '
        'BTN_Original_Size
        '
        Me.BTN_Original_Size.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Original_Size.ImageOptions.Image = CType(resources.GetObject("BTN_Original_Size.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Original_Size.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Original_Size.Location = New System.Drawing.Point(758, 476)
        Me.BTN_Original_Size.Name = "BTN_Original_Size"
        Me.BTN_Original_Size.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Original_Size.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False
        Me.BTN_Original_Size.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Original_Size.TabIndex = 4
        Me.BTN_Original_Size.ToolTip = "Προβολή [Original Size]"
        Me.BTN_Original_Size.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Original_Size.ToolTipTitle = "Εικόνα"
        '
        'BTN_Fit
        '
        Me.BTN_Fit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Fit.ImageOptions.Image = CType(resources.GetObject("BTN_Fit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Fit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Fit.Location = New System.Drawing.Point(787, 476)
        Me.BTN_Fit.Name = "BTN_Fit"
        Me.BTN_Fit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Fit.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False
        Me.BTN_Fit.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Fit.TabIndex = 4
        Me.BTN_Fit.ToolTip = "Προβολή [Fit to Screen]"
        Me.BTN_Fit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Fit.ToolTipTitle = "Εικόνα"
        '
        'BTN_Image_Resize_To_Default
        '
        Me.BTN_Image_Resize_To_Default.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Image_Resize_To_Default.ImageOptions.Image = CType(resources.GetObject("BTN_Image_Resize_To_Default.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Image_Resize_To_Default.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Image_Resize_To_Default.Location = New System.Drawing.Point(64, 476)
        Me.BTN_Image_Resize_To_Default.Name = "BTN_Image_Resize_To_Default"
        Me.BTN_Image_Resize_To_Default.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Image_Resize_To_Default.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False
        Me.BTN_Image_Resize_To_Default.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Image_Resize_To_Default.TabIndex = 4
        Me.BTN_Image_Resize_To_Default.ToolTip = "Αλλαγή Μεγέθους (Default 300)"
        Me.BTN_Image_Resize_To_Default.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Image_Resize_To_Default.ToolTipTitle = "Εικόνα"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.AllowDrop = True
        Me.PictureEdit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit1.Location = New System.Drawing.Point(6, 6)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.NullText = "Σύρετε μια εικόνα για εισαγωγή"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit1.Size = New System.Drawing.Size(804, 464)
        Me.PictureEdit1.TabIndex = 1
        Me.PictureEdit1.TabStop = True
        '
        'BTN_Image_Load
        '
        Me.BTN_Image_Load.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Image_Load.ImageOptions.Image = CType(resources.GetObject("BTN_Image_Load.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Image_Load.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Image_Load.Location = New System.Drawing.Point(35, 476)
        Me.BTN_Image_Load.Name = "BTN_Image_Load"
        Me.BTN_Image_Load.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Image_Load.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False
        Me.BTN_Image_Load.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Image_Load.TabIndex = 3
        Me.BTN_Image_Load.ToolTip = "Επιλογή εικόνας από αποθηκευτικό μέσο"
        Me.BTN_Image_Load.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Image_Load.ToolTipTitle = "Εικόνα"
        '
        'LAB_Diastash
        '
        Me.LAB_Diastash.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAB_Diastash.Appearance.Options.UseTextOptions = True
        Me.LAB_Diastash.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Diastash.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAB_Diastash.Location = New System.Drawing.Point(6, 511)
        Me.LAB_Diastash.Name = "LAB_Diastash"
        Me.LAB_Diastash.Size = New System.Drawing.Size(802, 13)
        Me.LAB_Diastash.TabIndex = 17
        Me.LAB_Diastash.Text = "Διαστάσεις: 0x0"
        '
        'TrackBar_Image
        '
        Me.TrackBar_Image.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_Image.EditValue = Nothing
        Me.TrackBar_Image.Location = New System.Drawing.Point(6, 521)
        Me.TrackBar_Image.Name = "TrackBar_Image"
        Me.TrackBar_Image.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.TrackBar_Image.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TrackBar_Image.Size = New System.Drawing.Size(804, 45)
        Me.TrackBar_Image.TabIndex = 26
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 573)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(804, 34)
        Me.Group_OK_Cancel.TabIndex = 46
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(654, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 5
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 5
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Image_Picker
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(816, 613)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.BTN_Image_New)
        Me.Controls.Add(Me.BTN_Image_Resize_To_Default)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.BTN_Image_Load)
        Me.Controls.Add(Me.BTN_Original_Size)
        Me.Controls.Add(Me.BTN_Fit)
        Me.Controls.Add(Me.LAB_Max)
        Me.Controls.Add(Me.LAB_Min)
        Me.Controls.Add(Me.LAB_Diastash)
        Me.Controls.Add(Me.TrackBar_Image)
        Me.IconOptions.Image = CType(resources.GetObject("Image_Picker.IconOptions.Image"), System.Drawing.Image)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Image_Picker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρύθμιση Εικόνων"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Image.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LAB_Max As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Image_New As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LAB_Min As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Image_Resize_To_Default As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents BTN_Image_Load As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LAB_Diastash As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TrackBar_Image As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Original_Size As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Fit As DevExpress.XtraEditors.SimpleButton
End Class
