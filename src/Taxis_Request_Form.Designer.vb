<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Taxis_Request_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Taxis_Request_Form))
        Me.ExcelDataSource1 = New DevExpress.DataAccess.Excel.ExcelDataSource()
        Me.TXT_AFM = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwd_DOY = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_DOY = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_postal_area_description = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_postal_zip_code = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_postal_address_no = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_KAD_Text = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_KAD_Code = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_regist_date = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_postal_address = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Epwnymia = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_firm_flag_descr = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_deactivation_flag_descr = New DevExpress.XtraEditors.TextEdit()
        Me.txt_deactivation_flag = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.BTN_Check = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_Request_AFM = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_DOY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_DOY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_postal_area_description.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_postal_zip_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_postal_address_no.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_KAD_Text.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_KAD_Code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_regist_date.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_postal_address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Epwnymia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_firm_flag_descr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_deactivation_flag_descr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_deactivation_flag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TXT_Request_AFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExcelDataSource1
        '
        Me.ExcelDataSource1.Name = "ExcelDataSource1"
        '
        'TXT_AFM
        '
        Me.TXT_AFM.Location = New System.Drawing.Point(166, 52)
        Me.TXT_AFM.Name = "TXT_AFM"
        Me.TXT_AFM.Size = New System.Drawing.Size(97, 20)
        Me.TXT_AFM.TabIndex = 4
        '
        'TXT_Kwd_DOY
        '
        Me.TXT_Kwd_DOY.Location = New System.Drawing.Point(269, 52)
        Me.TXT_Kwd_DOY.Name = "TXT_Kwd_DOY"
        Me.TXT_Kwd_DOY.Size = New System.Drawing.Size(97, 20)
        Me.TXT_Kwd_DOY.TabIndex = 5
        '
        'TXT_DOY
        '
        Me.TXT_DOY.Location = New System.Drawing.Point(372, 52)
        Me.TXT_DOY.Name = "TXT_DOY"
        Me.TXT_DOY.Size = New System.Drawing.Size(613, 20)
        Me.TXT_DOY.TabIndex = 6
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.MemoEdit1)
        Me.GroupControl1.Controls.Add(Me.TXT_postal_area_description)
        Me.GroupControl1.Controls.Add(Me.TXT_postal_zip_code)
        Me.GroupControl1.Controls.Add(Me.TXT_postal_address_no)
        Me.GroupControl1.Controls.Add(Me.TXT_KAD_Text)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.TXT_KAD_Code)
        Me.GroupControl1.Controls.Add(Me.TXT_regist_date)
        Me.GroupControl1.Controls.Add(Me.TXT_postal_address)
        Me.GroupControl1.Controls.Add(Me.TXT_Epwnymia)
        Me.GroupControl1.Controls.Add(Me.TXT_firm_flag_descr)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_DOY)
        Me.GroupControl1.Controls.Add(Me.TXT_DOY)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.TXT_deactivation_flag_descr)
        Me.GroupControl1.Controls.Add(Me.txt_deactivation_flag)
        Me.GroupControl1.Controls.Add(Me.TXT_AFM)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 63)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(991, 366)
        Me.GroupControl1.TabIndex = 41
        Me.GroupControl1.Text = "Αποτελέσματα Αναζήτησης"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Location = New System.Drawing.Point(166, 208)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(819, 152)
        Me.MemoEdit1.TabIndex = 17
        '
        'TXT_postal_area_description
        '
        Me.TXT_postal_area_description.Location = New System.Drawing.Point(166, 130)
        Me.TXT_postal_area_description.Name = "TXT_postal_area_description"
        Me.TXT_postal_area_description.Size = New System.Drawing.Size(200, 20)
        Me.TXT_postal_area_description.TabIndex = 9
        '
        'TXT_postal_zip_code
        '
        Me.TXT_postal_zip_code.Location = New System.Drawing.Point(372, 130)
        Me.TXT_postal_zip_code.Name = "TXT_postal_zip_code"
        Me.TXT_postal_zip_code.Size = New System.Drawing.Size(200, 20)
        Me.TXT_postal_zip_code.TabIndex = 10
        '
        'TXT_postal_address_no
        '
        Me.TXT_postal_address_no.Location = New System.Drawing.Point(885, 130)
        Me.TXT_postal_address_no.Name = "TXT_postal_address_no"
        Me.TXT_postal_address_no.Size = New System.Drawing.Size(100, 20)
        Me.TXT_postal_address_no.TabIndex = 12
        '
        'TXT_KAD_Text
        '
        Me.TXT_KAD_Text.Location = New System.Drawing.Point(269, 182)
        Me.TXT_KAD_Text.Name = "TXT_KAD_Text"
        Me.TXT_KAD_Text.Size = New System.Drawing.Size(716, 20)
        Me.TXT_KAD_Text.TabIndex = 16
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(579, 156)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(406, 20)
        Me.TextEdit2.TabIndex = 14
        '
        'TXT_KAD_Code
        '
        Me.TXT_KAD_Code.Location = New System.Drawing.Point(166, 182)
        Me.TXT_KAD_Code.Name = "TXT_KAD_Code"
        Me.TXT_KAD_Code.Size = New System.Drawing.Size(97, 20)
        Me.TXT_KAD_Code.TabIndex = 15
        '
        'TXT_regist_date
        '
        Me.TXT_regist_date.Location = New System.Drawing.Point(166, 156)
        Me.TXT_regist_date.Name = "TXT_regist_date"
        Me.TXT_regist_date.Size = New System.Drawing.Size(406, 20)
        Me.TXT_regist_date.TabIndex = 13
        '
        'TXT_postal_address
        '
        Me.TXT_postal_address.Location = New System.Drawing.Point(579, 130)
        Me.TXT_postal_address.Name = "TXT_postal_address"
        Me.TXT_postal_address.Size = New System.Drawing.Size(300, 20)
        Me.TXT_postal_address.TabIndex = 11
        '
        'TXT_Epwnymia
        '
        Me.TXT_Epwnymia.Location = New System.Drawing.Point(166, 104)
        Me.TXT_Epwnymia.Name = "TXT_Epwnymia"
        Me.TXT_Epwnymia.Size = New System.Drawing.Size(819, 20)
        Me.TXT_Epwnymia.TabIndex = 8
        '
        'TXT_firm_flag_descr
        '
        Me.TXT_firm_flag_descr.Location = New System.Drawing.Point(166, 78)
        Me.TXT_firm_flag_descr.Name = "TXT_firm_flag_descr"
        Me.TXT_firm_flag_descr.Size = New System.Drawing.Size(819, 20)
        Me.TXT_firm_flag_descr.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Κατάσταση:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Α.Φ.Μ / Δ.Ο.Υ:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Διεύθυνση:"
        '
        'TXT_deactivation_flag_descr
        '
        Me.TXT_deactivation_flag_descr.Location = New System.Drawing.Point(269, 26)
        Me.TXT_deactivation_flag_descr.Name = "TXT_deactivation_flag_descr"
        Me.TXT_deactivation_flag_descr.Size = New System.Drawing.Size(716, 20)
        Me.TXT_deactivation_flag_descr.TabIndex = 3
        '
        'txt_deactivation_flag
        '
        Me.txt_deactivation_flag.Location = New System.Drawing.Point(166, 26)
        Me.txt_deactivation_flag.Name = "txt_deactivation_flag"
        Me.txt_deactivation_flag.Properties.MaxLength = 2
        Me.txt_deactivation_flag.Size = New System.Drawing.Size(97, 20)
        Me.txt_deactivation_flag.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(5, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Τύπος:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(5, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Επωνυμία:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Ημερομηνία Έναρξης - Λήξης:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Επιπλέον Δραστηριότητες:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 185)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Κύρια Δραστηριότητα:"
        '
        'BTN_Check
        '
        Me.BTN_Check.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Check.Appearance.Options.UseBackColor = True
        Me.BTN_Check.ImageOptions.Image = CType(resources.GetObject("BTN_Check.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check.Location = New System.Drawing.Point(269, 26)
        Me.BTN_Check.Name = "BTN_Check"
        Me.BTN_Check.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Check.Size = New System.Drawing.Size(21, 21)
        Me.BTN_Check.TabIndex = 42
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.BTN_Check)
        Me.GroupControl2.Controls.Add(Me.TXT_Request_AFM)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(991, 51)
        Me.GroupControl2.TabIndex = 43
        Me.GroupControl2.Text = "Στοιχεία Αναζήτησης"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Αναζήτηση Α.Φ.Μ:"
        '
        'TXT_Request_AFM
        '
        Me.TXT_Request_AFM.Location = New System.Drawing.Point(166, 26)
        Me.TXT_Request_AFM.Name = "TXT_Request_AFM"
        Me.TXT_Request_AFM.Size = New System.Drawing.Size(97, 20)
        Me.TXT_Request_AFM.TabIndex = 1
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 435)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(991, 34)
        Me.Group_OK_Cancel.TabIndex = 48
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(841, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 18
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'Taxis_Request_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 476)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.IconOptions.Image = My.Resources.Resources.gsis_logo_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Taxis_Request_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Αναζήτηση Στοιχείων μέσω Α.Φ.Μ"
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_DOY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_DOY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_postal_area_description.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_postal_zip_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_postal_address_no.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_KAD_Text.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_KAD_Code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_regist_date.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_postal_address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Epwnymia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_firm_flag_descr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_deactivation_flag_descr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_deactivation_flag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TXT_Request_AFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ExcelDataSource1 As DevExpress.DataAccess.Excel.ExcelDataSource
    Friend WithEvents TXT_AFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwd_DOY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_DOY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TXT_deactivation_flag_descr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_deactivation_flag As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents TXT_Epwnymia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_firm_flag_descr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_postal_address_no As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_postal_address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_postal_area_description As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_postal_zip_code As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_regist_date As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_KAD_Text As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_KAD_Code As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents BTN_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label3 As Label
    Friend WithEvents TXT_Request_AFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
End Class
