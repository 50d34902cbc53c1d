<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Apografh_Apothikhs_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apografh_Apothikhs_Add_Edit))
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.Spin_Etos = New DevExpress.XtraEditors.SpinEdit()
        Me.LUE_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.Memo_Perigrafh = New DevExpress.XtraEditors.MemoEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.LUE_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.Memo_Sfalmata = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ΒΤΝ_Load_Eidos_Dek = New DevExpress.XtraEditors.SimpleButton()
        Me.Chk_Online = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.Spin_Etos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sfalmata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.Chk_Online.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 123)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(138, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Επιλογή Αποθήκης:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(129, 19)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Έτος Απογραφής:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 197)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(84, 19)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Περιγραφή:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 265)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(169, 19)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Σχόλια / Παρατηρήσεις:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(9, 982)
        Me.Group_OK_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1034, 50)
        Me.Group_OK_Cancel.TabIndex = 2
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(808, 7)
        Me.BTN_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(218, 35)
        Me.BTN_Cancel.TabIndex = 7
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(8, 7)
        Me.BTN_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(218, 35)
        Me.BTN_OK.TabIndex = 6
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Spin_Etos
        '
        Me.Spin_Etos.EditValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Spin_Etos.Location = New System.Drawing.Point(186, 156)
        Me.Spin_Etos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Spin_Etos.Name = "Spin_Etos"
        Me.Spin_Etos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Etos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Etos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Etos.Properties.MaskSettings.Set("mask", "f0")
        Me.Spin_Etos.Properties.MaxValue = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Spin_Etos.Properties.MinValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Spin_Etos.Size = New System.Drawing.Size(840, 28)
        Me.Spin_Etos.TabIndex = 2
        '
        'LUE_Apothikh
        '
        Me.LUE_Apothikh.Location = New System.Drawing.Point(186, 118)
        Me.LUE_Apothikh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LUE_Apothikh.Name = "LUE_Apothikh"
        Me.LUE_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη...]"
        Me.LUE_Apothikh.Size = New System.Drawing.Size(840, 26)
        Me.LUE_Apothikh.TabIndex = 1
        '
        'Memo_Perigrafh
        '
        Me.Memo_Perigrafh.EditValue = ""
        Me.Memo_Perigrafh.Location = New System.Drawing.Point(186, 194)
        Me.Memo_Perigrafh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Memo_Perigrafh.Name = "Memo_Perigrafh"
        Me.Memo_Perigrafh.Properties.MaxLength = 100
        Me.Memo_Perigrafh.Size = New System.Drawing.Size(840, 58)
        Me.Memo_Perigrafh.TabIndex = 3
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.EditValue = ""
        Me.Memo_Sxolia.Location = New System.Drawing.Point(186, 262)
        Me.Memo_Sxolia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 255
        Me.Memo_Sxolia.Size = New System.Drawing.Size(840, 58)
        Me.Memo_Sxolia.TabIndex = 4
        '
        'LUE_Katasthma
        '
        Me.LUE_Katasthma.Location = New System.Drawing.Point(186, 80)
        Me.LUE_Katasthma.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LUE_Katasthma.Name = "LUE_Katasthma"
        Me.LUE_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα...]"
        Me.LUE_Katasthma.Size = New System.Drawing.Size(840, 26)
        Me.LUE_Katasthma.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 85)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(170, 19)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Επιλογή Καταστήματος:"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Memo_Sfalmata
        '
        Me.Memo_Sfalmata.EditValue = ""
        Me.Memo_Sfalmata.Location = New System.Drawing.Point(9, 38)
        Me.Memo_Sfalmata.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Memo_Sfalmata.Name = "Memo_Sfalmata"
        Me.Memo_Sfalmata.Properties.MaxLength = 255
        Me.Memo_Sfalmata.Properties.ReadOnly = True
        Me.Memo_Sfalmata.Size = New System.Drawing.Size(1017, 282)
        Me.Memo_Sfalmata.TabIndex = 3
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Memo_Sfalmata)
        Me.GroupControl2.Location = New System.Drawing.Point(9, 646)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1034, 327)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Σφάλματα (Κατά την Αρχικοποίηση)"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.ΒΤΝ_Load_Eidos_Dek)
        Me.GroupControl3.Controls.Add(Me.Chk_Online)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.LUE_Apothikh)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Controls.Add(Me.Memo_Perigrafh)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Controls.Add(Me.Spin_Etos)
        Me.GroupControl3.Controls.Add(Me.LUE_Katasthma)
        Me.GroupControl3.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Location = New System.Drawing.Point(9, 9)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(1034, 367)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Στοιχεία Απογραφής"
        '
        'ΒΤΝ_Load_Eidos_Dek
        '
        Me.ΒΤΝ_Load_Eidos_Dek.ImageOptions.Image = CType(resources.GetObject("ΒΤΝ_Load_Eidos_Dek.ImageOptions.Image"), System.Drawing.Image)
        Me.ΒΤΝ_Load_Eidos_Dek.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ΒΤΝ_Load_Eidos_Dek.Location = New System.Drawing.Point(213, 326)
        Me.ΒΤΝ_Load_Eidos_Dek.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ΒΤΝ_Load_Eidos_Dek.Name = "ΒΤΝ_Load_Eidos_Dek"
        Me.ΒΤΝ_Load_Eidos_Dek.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.ΒΤΝ_Load_Eidos_Dek.Size = New System.Drawing.Size(32, 34)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.ΒΤΝ_Load_Eidos_Dek.SuperTip = SuperToolTip4
        Me.ΒΤΝ_Load_Eidos_Dek.TabIndex = 7
        Me.ΒΤΝ_Load_Eidos_Dek.ToolTip = "Εμφάνιση επιλογών [Είδη]"
        '
        'Chk_Online
        '
        Me.Chk_Online.Location = New System.Drawing.Point(186, 329)
        Me.Chk_Online.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Chk_Online.Name = "Chk_Online"
        Me.Chk_Online.Properties.Caption = ""
        Me.Chk_Online.Size = New System.Drawing.Size(26, 27)
        Me.Chk_Online.TabIndex = 5
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(250, 333)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(510, 19)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "(Χωρίς δυνατότητα απογραφής ειδών με [Serial Numbers] ή [Παρτίδες]"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 332)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(133, 19)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Online Απογραφή:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(186, 42)
        Me.TXT_Kwdikos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(840, 26)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 47)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Κωδικός:"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.MemoEdit1)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 384)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1034, 253)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Σημαντικές Σημειώσεις"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.EditValue = resources.GetString("MemoEdit1.EditValue")
        Me.MemoEdit1.Location = New System.Drawing.Point(8, 38)
        Me.MemoEdit1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(1018, 208)
        Me.MemoEdit1.TabIndex = 0
        '
        'Apografh_Apothikhs_Add_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1053, 1041)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.LargeImage = CType(resources.GetObject("Apografh_Apothikhs_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Apografh_Apothikhs_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Νέα Απογραφή"
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.Spin_Etos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sfalmata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.Chk_Online.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Spin_Etos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LUE_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Memo_Perigrafh As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Memo_Sxolia As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents Memo_Sfalmata As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Chk_Online As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ΒΤΝ_Load_Eidos_Dek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
End Class
