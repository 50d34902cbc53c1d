<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activate_Software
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Activate_Software))
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_SN_Change = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_SN = New DevExpress.XtraEditors.TextEdit()
        Me.BTN_Check_SN = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Katastash_Energopoihshs = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Generate_AppID = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Energopoihsh = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_App_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_PC_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_User_ID = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Installation_Text = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_App_Path = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TXT_Adeies_Hm_Lhkshs = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Adeies_Energopoihmenes = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Adeies_Synolo = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_ID_Pelath = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Stoixeia_Idiokthth = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), False, False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TXT_SN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_Katastash_Energopoihshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_App_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_PC_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_User_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Installation_Text.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_App_Path.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Adeies_Hm_Lhkshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Adeies_Energopoihmenes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Adeies_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_ID_Pelath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Stoixeia_Idiokthth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.BTN_SN_Change)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.TXT_SN)
        Me.GroupControl3.Controls.Add(Me.BTN_Check_SN)
        Me.GroupControl3.Location = New System.Drawing.Point(4, 4)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(1140, 33)
        Me.GroupControl3.TabIndex = 17
        '
        'BTN_SN_Change
        '
        Me.BTN_SN_Change.ImageOptions.Image = CType(resources.GetObject("BTN_SN_Change.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_SN_Change.Location = New System.Drawing.Point(784, 5)
        Me.BTN_SN_Change.Margin = New System.Windows.Forms.Padding(2)
        Me.BTN_SN_Change.Name = "BTN_SN_Change"
        Me.BTN_SN_Change.Size = New System.Drawing.Size(173, 23)
        Me.BTN_SN_Change.TabIndex = 2
        Me.BTN_SN_Change.Text = "Αλλαγή Serial Number"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Serial Number:"
        '
        'TXT_SN
        '
        Me.TXT_SN.Location = New System.Drawing.Point(138, 7)
        Me.TXT_SN.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_SN.Name = "TXT_SN"
        Me.TXT_SN.Properties.ReadOnly = True
        Me.TXT_SN.Size = New System.Drawing.Size(642, 20)
        Me.TXT_SN.TabIndex = 1
        '
        'BTN_Check_SN
        '
        Me.BTN_Check_SN.ImageOptions.Image = CType(resources.GetObject("BTN_Check_SN.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_SN.Location = New System.Drawing.Point(962, 5)
        Me.BTN_Check_SN.Name = "BTN_Check_SN"
        Me.BTN_Check_SN.Size = New System.Drawing.Size(173, 23)
        Me.BTN_Check_SN.TabIndex = 3
        Me.BTN_Check_SN.Text = "Έλεγχος"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash_Energopoihshs)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.BTN_Generate_AppID)
        Me.GroupControl1.Controls.Add(Me.BTN_Energopoihsh)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.TXT_App_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_PC_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_User_ID)
        Me.GroupControl1.Controls.Add(Me.TXT_Installation_Text)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.TXT_App_Path)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 412)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(1140, 176)
        Me.GroupControl1.TabIndex = 19
        '
        'TXT_Katastash_Energopoihshs
        '
        Me.TXT_Katastash_Energopoihshs.EditValue = "Ανενεργή Εφαρμογή"
        Me.TXT_Katastash_Energopoihshs.Location = New System.Drawing.Point(138, 4)
        Me.TXT_Katastash_Energopoihshs.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Katastash_Energopoihshs.Name = "TXT_Katastash_Energopoihshs"
        Me.TXT_Katastash_Energopoihshs.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.TXT_Katastash_Energopoihshs.Properties.Appearance.Options.UseBackColor = True
        Me.TXT_Katastash_Energopoihshs.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Katastash_Energopoihshs.TabIndex = 1
        Me.TXT_Katastash_Energopoihshs.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Κατάσταση:"
        '
        'BTN_Generate_AppID
        '
        Me.BTN_Generate_AppID.ImageOptions.Image = CType(resources.GetObject("BTN_Generate_AppID.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Generate_AppID.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTN_Generate_AppID.Location = New System.Drawing.Point(1112, 29)
        Me.BTN_Generate_AppID.Name = "BTN_Generate_AppID"
        Me.BTN_Generate_AppID.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Generate_AppID.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Generate_AppID.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Generate_AppID.TabIndex = 1
        Me.BTN_Generate_AppID.TabStop = False
        Me.BTN_Generate_AppID.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Generate_AppID.ToolTipTitle = "Έκδοση νέου ID Εφαρμογής"
        '
        'BTN_Energopoihsh
        '
        Me.BTN_Energopoihsh.Enabled = False
        Me.BTN_Energopoihsh.ImageOptions.Image = CType(resources.GetObject("BTN_Energopoihsh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Energopoihsh.Location = New System.Drawing.Point(138, 148)
        Me.BTN_Energopoihsh.Margin = New System.Windows.Forms.Padding(2)
        Me.BTN_Energopoihsh.Name = "BTN_Energopoihsh"
        Me.BTN_Energopoihsh.Size = New System.Drawing.Size(998, 23)
        Me.BTN_Energopoihsh.TabIndex = 5
        Me.BTN_Energopoihsh.Text = "Ενεργοποίηση / Ανανέωση Εφαρμογής"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 31)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "ID Εφαρμογής:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "ID Υπολογιστή:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 79)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "ID Χρήστη:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 103)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(121, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Διαδρομή Εγκατάστασης:"
        '
        'TXT_App_ID
        '
        Me.TXT_App_ID.Location = New System.Drawing.Point(138, 28)
        Me.TXT_App_ID.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_App_ID.Name = "TXT_App_ID"
        Me.TXT_App_ID.Properties.ReadOnly = True
        Me.TXT_App_ID.Size = New System.Drawing.Size(969, 20)
        Me.TXT_App_ID.TabIndex = 1
        Me.TXT_App_ID.TabStop = False
        '
        'TXT_PC_ID
        '
        Me.TXT_PC_ID.Location = New System.Drawing.Point(138, 52)
        Me.TXT_PC_ID.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_PC_ID.Name = "TXT_PC_ID"
        Me.TXT_PC_ID.Properties.ReadOnly = True
        Me.TXT_PC_ID.Size = New System.Drawing.Size(998, 20)
        Me.TXT_PC_ID.TabIndex = 1
        Me.TXT_PC_ID.TabStop = False
        '
        'TXT_User_ID
        '
        Me.TXT_User_ID.Location = New System.Drawing.Point(138, 76)
        Me.TXT_User_ID.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_User_ID.Name = "TXT_User_ID"
        Me.TXT_User_ID.Properties.ReadOnly = True
        Me.TXT_User_ID.Size = New System.Drawing.Size(998, 20)
        Me.TXT_User_ID.TabIndex = 1
        Me.TXT_User_ID.TabStop = False
        '
        'TXT_Installation_Text
        '
        Me.TXT_Installation_Text.Location = New System.Drawing.Point(138, 124)
        Me.TXT_Installation_Text.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Installation_Text.Name = "TXT_Installation_Text"
        Me.TXT_Installation_Text.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Installation_Text.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 127)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl14.TabIndex = 0
        Me.LabelControl14.Text = "Περιγραφή Εγκατάστασης:"
        '
        'TXT_App_Path
        '
        Me.TXT_App_Path.Location = New System.Drawing.Point(138, 100)
        Me.TXT_App_Path.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_App_Path.Name = "TXT_App_Path"
        Me.TXT_App_Path.Properties.ReadOnly = True
        Me.TXT_App_Path.Size = New System.Drawing.Size(998, 20)
        Me.TXT_App_Path.TabIndex = 1
        Me.TXT_App_Path.TabStop = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Grid_List)
        Me.GroupControl4.Controls.Add(Me.TXT_Adeies_Hm_Lhkshs)
        Me.GroupControl4.Controls.Add(Me.TXT_Adeies_Energopoihmenes)
        Me.GroupControl4.Controls.Add(Me.TXT_Adeies_Synolo)
        Me.GroupControl4.Controls.Add(Me.TXT_ID_Pelath)
        Me.GroupControl4.Controls.Add(Me.TXT_Stoixeia_Idiokthth)
        Me.GroupControl4.Controls.Add(Me.LabelControl10)
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.GroupControl4.Controls.Add(Me.LabelControl8)
        Me.GroupControl4.Controls.Add(Me.LabelControl9)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Location = New System.Drawing.Point(4, 41)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.ShowCaption = False
        Me.GroupControl4.Size = New System.Drawing.Size(1140, 371)
        Me.GroupControl4.TabIndex = 18
        '
        'Grid_List
        '
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.Grid_List.Location = New System.Drawing.Point(4, 124)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(2)
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1132, 243)
        Me.Grid_List.TabIndex = 1
        Me.Grid_List.TabStop = False
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.GV_List.DetailHeight = 239
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 533
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 47
        '
        'TXT_Adeies_Hm_Lhkshs
        '
        Me.TXT_Adeies_Hm_Lhkshs.EditValue = "01-01-2000"
        Me.TXT_Adeies_Hm_Lhkshs.Location = New System.Drawing.Point(138, 100)
        Me.TXT_Adeies_Hm_Lhkshs.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Adeies_Hm_Lhkshs.Name = "TXT_Adeies_Hm_Lhkshs"
        Me.TXT_Adeies_Hm_Lhkshs.Properties.ReadOnly = True
        Me.TXT_Adeies_Hm_Lhkshs.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Adeies_Hm_Lhkshs.TabIndex = 1
        Me.TXT_Adeies_Hm_Lhkshs.TabStop = False
        '
        'TXT_Adeies_Energopoihmenes
        '
        Me.TXT_Adeies_Energopoihmenes.EditValue = "0"
        Me.TXT_Adeies_Energopoihmenes.Location = New System.Drawing.Point(138, 76)
        Me.TXT_Adeies_Energopoihmenes.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Adeies_Energopoihmenes.Name = "TXT_Adeies_Energopoihmenes"
        Me.TXT_Adeies_Energopoihmenes.Properties.ReadOnly = True
        Me.TXT_Adeies_Energopoihmenes.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Adeies_Energopoihmenes.TabIndex = 1
        Me.TXT_Adeies_Energopoihmenes.TabStop = False
        '
        'TXT_Adeies_Synolo
        '
        Me.TXT_Adeies_Synolo.EditValue = "0"
        Me.TXT_Adeies_Synolo.Location = New System.Drawing.Point(138, 52)
        Me.TXT_Adeies_Synolo.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Adeies_Synolo.Name = "TXT_Adeies_Synolo"
        Me.TXT_Adeies_Synolo.Properties.ReadOnly = True
        Me.TXT_Adeies_Synolo.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Adeies_Synolo.TabIndex = 1
        Me.TXT_Adeies_Synolo.TabStop = False
        '
        'TXT_ID_Pelath
        '
        Me.TXT_ID_Pelath.EditValue = ""
        Me.TXT_ID_Pelath.Location = New System.Drawing.Point(138, 4)
        Me.TXT_ID_Pelath.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_ID_Pelath.Name = "TXT_ID_Pelath"
        Me.TXT_ID_Pelath.Properties.ReadOnly = True
        Me.TXT_ID_Pelath.Size = New System.Drawing.Size(998, 20)
        Me.TXT_ID_Pelath.TabIndex = 1
        Me.TXT_ID_Pelath.TabStop = False
        '
        'TXT_Stoixeia_Idiokthth
        '
        Me.TXT_Stoixeia_Idiokthth.Location = New System.Drawing.Point(138, 28)
        Me.TXT_Stoixeia_Idiokthth.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_Stoixeia_Idiokthth.Name = "TXT_Stoixeia_Idiokthth"
        Me.TXT_Stoixeia_Idiokthth.Properties.ReadOnly = True
        Me.TXT_Stoixeia_Idiokthth.Size = New System.Drawing.Size(998, 20)
        Me.TXT_Stoixeia_Idiokthth.TabIndex = 1
        Me.TXT_Stoixeia_Idiokthth.TabStop = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 103)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(129, 13)
        Me.LabelControl10.TabIndex = 0
        Me.LabelControl10.Text = "Ημερομηνία Λήξης Αδειών:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 79)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Άδειες (Ενεργοποιημένες):"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Άδειες (Σύνολο):"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 7)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "ID Πελάτη:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 31)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Στοιχεία Πελάτη:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(4, 593)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1140, 34)
        Me.Group_OK_Cancel.TabIndex = 16
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(990, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 6
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Activate_Software
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1148, 631)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Image = CType(resources.GetObject("Activate_Software.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Activate_Software"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ενεργοποίηση Εφαρμογής"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TXT_SN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TXT_Katastash_Energopoihshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_App_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_PC_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_User_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Installation_Text.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_App_Path.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Adeies_Hm_Lhkshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Adeies_Energopoihmenes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Adeies_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_ID_Pelath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Stoixeia_Idiokthth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_SN_Change As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_SN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Check_SN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Katastash_Energopoihshs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Generate_AppID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Energopoihsh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_App_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_PC_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_User_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Installation_Text As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_App_Path As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents TXT_Adeies_Hm_Lhkshs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Adeies_Energopoihmenes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Adeies_Synolo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_ID_Pelath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Stoixeia_Idiokthth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
