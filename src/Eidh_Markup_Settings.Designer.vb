<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Eidh_Markup_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eidh_Markup_Settings))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LUE_Timh_Bashs = New DevExpress.XtraEditors.LookUpEdit()
        Me.MemoEdit2 = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_Me_FPA = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Timokatalogos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SPIN_Markup = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.SPIN_Round_Decimals_3 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Round_Decimals_2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Max_Price_2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Round_Decimals_1 = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Max_Price_1 = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_List = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.SPIN_Markup_Y = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Markup_X = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Markup_L = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Set_Y = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Set_X = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Set_L = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.MemoEdit3 = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Timh_Bashs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Timokatalogos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Markup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Round_Decimals_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Round_Decimals_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Max_Price_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Round_Decimals_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Max_Price_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.LUE_List.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.SPIN_Markup_Y.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Markup_X.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Markup_L.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Set_Y.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Set_X.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Set_L.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LUE_Timh_Bashs)
        Me.GroupControl1.Controls.Add(Me.MemoEdit2)
        Me.GroupControl1.Controls.Add(Me.TXT_Me_FPA)
        Me.GroupControl1.Controls.Add(Me.TXT_Timokatalogos)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.SPIN_Markup)
        Me.GroupControl1.GroupStyle = DevExpress.Utils.GroupStyle.Title
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        '
        'LUE_Timh_Bashs
        '
        resources.ApplyResources(Me.LUE_Timh_Bashs, "LUE_Timh_Bashs")
        Me.LUE_Timh_Bashs.Name = "LUE_Timh_Bashs"
        Me.LUE_Timh_Bashs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LUE_Timh_Bashs.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        '
        'MemoEdit2
        '
        resources.ApplyResources(Me.MemoEdit2, "MemoEdit2")
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Properties.ReadOnly = True
        '
        'TXT_Me_FPA
        '
        resources.ApplyResources(Me.TXT_Me_FPA, "TXT_Me_FPA")
        Me.TXT_Me_FPA.Name = "TXT_Me_FPA"
        Me.TXT_Me_FPA.Properties.ReadOnly = True
        '
        'TXT_Timokatalogos
        '
        resources.ApplyResources(Me.TXT_Timokatalogos, "TXT_Timokatalogos")
        Me.TXT_Timokatalogos.Name = "TXT_Timokatalogos"
        Me.TXT_Timokatalogos.Properties.ReadOnly = True
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'LabelControl12
        '
        resources.ApplyResources(Me.LabelControl12, "LabelControl12")
        Me.LabelControl12.Name = "LabelControl12"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'SPIN_Markup
        '
        resources.ApplyResources(Me.SPIN_Markup, "SPIN_Markup")
        Me.SPIN_Markup.Name = "SPIN_Markup"
        Me.SPIN_Markup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Markup.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Markup.Properties.MaskSettings.Set("mask", "")
        Me.SPIN_Markup.Properties.MaxValue = New Decimal(New Integer() {99999, 0, 0, 131072})
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'LabelControl5
        '
        resources.ApplyResources(Me.LabelControl5, "LabelControl5")
        Me.LabelControl5.Name = "LabelControl5"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.MemoEdit1)
        Me.GroupControl2.Controls.Add(Me.SPIN_Round_Decimals_3)
        Me.GroupControl2.Controls.Add(Me.SPIN_Round_Decimals_2)
        Me.GroupControl2.Controls.Add(Me.SPIN_Max_Price_2)
        Me.GroupControl2.Controls.Add(Me.SPIN_Round_Decimals_1)
        Me.GroupControl2.Controls.Add(Me.SPIN_Max_Price_1)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Title
        resources.ApplyResources(Me.GroupControl2, "GroupControl2")
        Me.GroupControl2.Name = "GroupControl2"
        '
        'MemoEdit1
        '
        resources.ApplyResources(Me.MemoEdit1, "MemoEdit1")
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.ReadOnly = True
        '
        'SPIN_Round_Decimals_3
        '
        resources.ApplyResources(Me.SPIN_Round_Decimals_3, "SPIN_Round_Decimals_3")
        Me.SPIN_Round_Decimals_3.Name = "SPIN_Round_Decimals_3"
        Me.SPIN_Round_Decimals_3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Round_Decimals_3.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Round_Decimals_3.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'SPIN_Round_Decimals_2
        '
        resources.ApplyResources(Me.SPIN_Round_Decimals_2, "SPIN_Round_Decimals_2")
        Me.SPIN_Round_Decimals_2.Name = "SPIN_Round_Decimals_2"
        Me.SPIN_Round_Decimals_2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Round_Decimals_2.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Round_Decimals_2.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'SPIN_Max_Price_2
        '
        resources.ApplyResources(Me.SPIN_Max_Price_2, "SPIN_Max_Price_2")
        Me.SPIN_Max_Price_2.Name = "SPIN_Max_Price_2"
        Me.SPIN_Max_Price_2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Max_Price_2.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Max_Price_2.Properties.MaskSettings.Set("mask", "n")
        Me.SPIN_Max_Price_2.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 131072})
        '
        'SPIN_Round_Decimals_1
        '
        resources.ApplyResources(Me.SPIN_Round_Decimals_1, "SPIN_Round_Decimals_1")
        Me.SPIN_Round_Decimals_1.Name = "SPIN_Round_Decimals_1"
        Me.SPIN_Round_Decimals_1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Round_Decimals_1.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Round_Decimals_1.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'SPIN_Max_Price_1
        '
        resources.ApplyResources(Me.SPIN_Max_Price_1, "SPIN_Max_Price_1")
        Me.SPIN_Max_Price_1.Name = "SPIN_Max_Price_1"
        Me.SPIN_Max_Price_1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Max_Price_1.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Max_Price_1.Properties.MaskSettings.Set("mask", "n")
        Me.SPIN_Max_Price_1.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 131072})
        '
        'LabelControl9
        '
        resources.ApplyResources(Me.LabelControl9, "LabelControl9")
        Me.LabelControl9.Name = "LabelControl9"
        '
        'LabelControl8
        '
        resources.ApplyResources(Me.LabelControl8, "LabelControl8")
        Me.LabelControl8.Name = "LabelControl8"
        '
        'LabelControl7
        '
        resources.ApplyResources(Me.LabelControl7, "LabelControl7")
        Me.LabelControl7.Name = "LabelControl7"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        resources.ApplyResources(Me.Group_OK_Cancel, "Group_OK_Cancel")
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        '
        'BTN_Cancel
        '
        resources.ApplyResources(Me.BTN_Cancel, "BTN_Cancel")
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.BTN_OK, "BTN_OK")
        Me.BTN_OK.Name = "BTN_OK"
        '
        'LUE_List
        '
        resources.ApplyResources(Me.LUE_List, "LUE_List")
        Me.LUE_List.Name = "LUE_List"
        Me.LUE_List.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LUE_List.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LUE_List.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.SPIN_Markup_Y)
        Me.GroupControl3.Controls.Add(Me.SPIN_Markup_X)
        Me.GroupControl3.Controls.Add(Me.SPIN_Markup_L)
        Me.GroupControl3.Controls.Add(Me.LUE_List)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.TextEdit3)
        Me.GroupControl3.Controls.Add(Me.TextEdit2)
        Me.GroupControl3.Controls.Add(Me.TXT_Set_Y)
        Me.GroupControl3.Controls.Add(Me.TXT_Set_X)
        Me.GroupControl3.Controls.Add(Me.TXT_Set_L)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        resources.ApplyResources(Me.GroupControl3, "GroupControl3")
        Me.GroupControl3.Name = "GroupControl3"
        '
        'SPIN_Markup_Y
        '
        resources.ApplyResources(Me.SPIN_Markup_Y, "SPIN_Markup_Y")
        Me.SPIN_Markup_Y.Name = "SPIN_Markup_Y"
        Me.SPIN_Markup_Y.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Markup_Y.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Markup_Y.Properties.MaskSettings.Set("mask", "P")
        Me.SPIN_Markup_Y.Properties.ReadOnly = True
        '
        'SPIN_Markup_X
        '
        resources.ApplyResources(Me.SPIN_Markup_X, "SPIN_Markup_X")
        Me.SPIN_Markup_X.Name = "SPIN_Markup_X"
        Me.SPIN_Markup_X.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Markup_X.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Markup_X.Properties.MaskSettings.Set("mask", "P")
        Me.SPIN_Markup_X.Properties.ReadOnly = True
        '
        'SPIN_Markup_L
        '
        resources.ApplyResources(Me.SPIN_Markup_L, "SPIN_Markup_L")
        Me.SPIN_Markup_L.Name = "SPIN_Markup_L"
        Me.SPIN_Markup_L.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SPIN_Markup_L.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SPIN_Markup_L.Properties.MaskSettings.Set("mask", "P")
        Me.SPIN_Markup_L.Properties.ReadOnly = True
        '
        'LabelControl10
        '
        resources.ApplyResources(Me.LabelControl10, "LabelControl10")
        Me.LabelControl10.Name = "LabelControl10"
        '
        'LabelControl13
        '
        resources.ApplyResources(Me.LabelControl13, "LabelControl13")
        Me.LabelControl13.Name = "LabelControl13"
        '
        'LabelControl11
        '
        resources.ApplyResources(Me.LabelControl11, "LabelControl11")
        Me.LabelControl11.Name = "LabelControl11"
        '
        'LabelControl6
        '
        resources.ApplyResources(Me.LabelControl6, "LabelControl6")
        Me.LabelControl6.Name = "LabelControl6"
        '
        'TextEdit3
        '
        resources.ApplyResources(Me.TextEdit3, "TextEdit3")
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.ReadOnly = True
        '
        'TextEdit2
        '
        resources.ApplyResources(Me.TextEdit2, "TextEdit2")
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.ReadOnly = True
        '
        'TXT_Set_Y
        '
        resources.ApplyResources(Me.TXT_Set_Y, "TXT_Set_Y")
        Me.TXT_Set_Y.Name = "TXT_Set_Y"
        Me.TXT_Set_Y.Properties.ReadOnly = True
        '
        'TXT_Set_X
        '
        resources.ApplyResources(Me.TXT_Set_X, "TXT_Set_X")
        Me.TXT_Set_X.Name = "TXT_Set_X"
        Me.TXT_Set_X.Properties.ReadOnly = True
        '
        'TXT_Set_L
        '
        resources.ApplyResources(Me.TXT_Set_L, "TXT_Set_L")
        Me.TXT_Set_L.Name = "TXT_Set_L"
        Me.TXT_Set_L.Properties.ReadOnly = True
        '
        'TextEdit1
        '
        resources.ApplyResources(Me.TextEdit1, "TextEdit1")
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.ReadOnly = True
        '
        'MemoEdit3
        '
        resources.ApplyResources(Me.MemoEdit3, "MemoEdit3")
        Me.MemoEdit3.Name = "MemoEdit3"
        Me.MemoEdit3.Properties.ReadOnly = True
        '
        'Eidh_Markup_Settings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.Controls.Add(Me.MemoEdit3)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Image = CType(resources.GetObject("Eidh_Markup_Settings.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Eidh_Markup_Settings"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Timh_Bashs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Timokatalogos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Markup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Round_Decimals_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Round_Decimals_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Max_Price_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Round_Decimals_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Max_Price_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.LUE_List.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.SPIN_Markup_Y.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Markup_X.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Markup_L.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Set_Y.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Set_X.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Set_L.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SPIN_Round_Decimals_1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Max_Price_1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Round_Decimals_3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Round_Decimals_2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Max_Price_2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TXT_Timokatalogos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SPIN_Markup As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Timh_Bashs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_List As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Set_L As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Set_Y As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Set_X As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Me_FPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Markup_Y As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Markup_X As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Markup_L As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents MemoEdit3 As DevExpress.XtraEditors.MemoEdit
End Class
