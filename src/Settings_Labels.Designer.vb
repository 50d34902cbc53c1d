<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Labels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Labels))
        Me.BTN_Delete_Column = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Add_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.Grid_Report = New DevExpress.XtraGrid.GridControl()
        Me.GV_Report = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Kwd_Pinaka_Dedomenwn = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Pinakas_Dedomenwn = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TXT_Kwd_Maketas = New DevExpress.XtraEditors.TextEdit()
        Me.BTN_Delete_Report = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Maketes = New DevExpress.XtraEditors.LookUpEdit()
        Me.BNT_Edit_Report_Name = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Refresh_Grid = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Add_New_Col = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.Grid_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_Kwd_Pinaka_Dedomenwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pinakas_Dedomenwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TXT_Kwd_Maketas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Maketes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTN_Delete_Column
        '
        Me.BTN_Delete_Column.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Column.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Column.Location = New System.Drawing.Point(637, 84)
        Me.BTN_Delete_Column.Name = "BTN_Delete_Column"
        Me.BTN_Delete_Column.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Delete_Column.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Delete_Column.TabIndex = 84
        Me.BTN_Delete_Column.ToolTip = "Διαγραφή Πεδίου Εκτύπωσης"
        Me.BTN_Delete_Column.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'BTN_Edit_Report
        '
        Me.BTN_Edit_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Report.Location = New System.Drawing.Point(637, 113)
        Me.BTN_Edit_Report.Name = "BTN_Edit_Report"
        Me.BTN_Edit_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Edit_Report.TabIndex = 83
        Me.BTN_Edit_Report.ToolTip = "Επεξεργασία Μακέτας"
        Me.BTN_Edit_Report.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.Location = New System.Drawing.Point(8, 29)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl18.TabIndex = 79
        Me.LabelControl18.Text = "Μακέτα Εκτύπωσης:"
        '
        'BTN_Add_Report
        '
        Me.BTN_Add_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Report.Location = New System.Drawing.Point(579, 25)
        Me.BTN_Add_Report.Name = "BTN_Add_Report"
        Me.BTN_Add_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Add_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Add_Report.TabIndex = 81
        Me.BTN_Add_Report.ToolTip = "Προσθήκη Μακέτας"
        Me.BTN_Add_Report.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Grid_Report
        '
        Me.Grid_Report.Location = New System.Drawing.Point(5, 26)
        Me.Grid_Report.MainView = Me.GV_Report
        Me.Grid_Report.Name = "Grid_Report"
        Me.Grid_Report.Size = New System.Drawing.Size(626, 292)
        Me.Grid_Report.TabIndex = 85
        Me.Grid_Report.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Report})
        '
        'GV_Report
        '
        Me.GV_Report.GridControl = Me.Grid_Report
        Me.GV_Report.Name = "GV_Report"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Pinaka_Dedomenwn)
        Me.GroupControl1.Controls.Add(Me.LUE_Pinakas_Dedomenwn)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(666, 51)
        Me.GroupControl1.TabIndex = 88
        Me.GroupControl1.Text = "Βήμα 1: Επιλογή Πίνακα Δεδομένων"
        '
        'TXT_Kwd_Pinaka_Dedomenwn
        '
        Me.TXT_Kwd_Pinaka_Dedomenwn.Location = New System.Drawing.Point(118, 26)
        Me.TXT_Kwd_Pinaka_Dedomenwn.Name = "TXT_Kwd_Pinaka_Dedomenwn"
        Me.TXT_Kwd_Pinaka_Dedomenwn.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Pinaka_Dedomenwn.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Kwd_Pinaka_Dedomenwn.Properties.ReadOnly = True
        Me.TXT_Kwd_Pinaka_Dedomenwn.Size = New System.Drawing.Size(48, 20)
        Me.TXT_Kwd_Pinaka_Dedomenwn.TabIndex = 91
        '
        'LUE_Pinakas_Dedomenwn
        '
        Me.LUE_Pinakas_Dedomenwn.Location = New System.Drawing.Point(172, 26)
        Me.LUE_Pinakas_Dedomenwn.Name = "LUE_Pinakas_Dedomenwn"
        Me.LUE_Pinakas_Dedomenwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pinakas_Dedomenwn.Properties.NullText = "Δεν έχετε επιλέξει Πίνακα Δεδομένων..."
        Me.LUE_Pinakas_Dedomenwn.Size = New System.Drawing.Size(488, 20)
        Me.LUE_Pinakas_Dedomenwn.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Πίνακας Δεδομένων:"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.TXT_Kwd_Maketas)
        Me.GroupControl2.Controls.Add(Me.BTN_Delete_Report)
        Me.GroupControl2.Controls.Add(Me.LUE_Maketes)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.BTN_Add_Report)
        Me.GroupControl2.Controls.Add(Me.BNT_Edit_Report_Name)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 65)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(666, 51)
        Me.GroupControl2.TabIndex = 89
        Me.GroupControl2.Text = "Βήμα 2: Επιλογή Μακέτας Εκτύπωσης"
        '
        'TXT_Kwd_Maketas
        '
        Me.TXT_Kwd_Maketas.Location = New System.Drawing.Point(118, 26)
        Me.TXT_Kwd_Maketas.Name = "TXT_Kwd_Maketas"
        Me.TXT_Kwd_Maketas.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Maketas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TXT_Kwd_Maketas.Properties.ReadOnly = True
        Me.TXT_Kwd_Maketas.Size = New System.Drawing.Size(48, 20)
        Me.TXT_Kwd_Maketas.TabIndex = 91
        '
        'BTN_Delete_Report
        '
        Me.BTN_Delete_Report.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Report.Location = New System.Drawing.Point(608, 25)
        Me.BTN_Delete_Report.Name = "BTN_Delete_Report"
        Me.BTN_Delete_Report.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Delete_Report.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Delete_Report.TabIndex = 91
        Me.BTN_Delete_Report.ToolTip = "Διαγραφή Μακέτας"
        Me.BTN_Delete_Report.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LUE_Maketes
        '
        Me.LUE_Maketes.Location = New System.Drawing.Point(172, 24)
        Me.LUE_Maketes.Name = "LUE_Maketes"
        Me.LUE_Maketes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Maketes.Properties.NullText = "Δεν έχετε επιλέξει Πίνακα Δεδομένων..."
        Me.LUE_Maketes.Size = New System.Drawing.Size(401, 20)
        Me.LUE_Maketes.TabIndex = 85
        '
        'BNT_Edit_Report_Name
        '
        Me.BNT_Edit_Report_Name.ImageOptions.Image = CType(resources.GetObject("BNT_Edit_Report_Name.ImageOptions.Image"), System.Drawing.Image)
        Me.BNT_Edit_Report_Name.Location = New System.Drawing.Point(637, 25)
        Me.BNT_Edit_Report_Name.Name = "BNT_Edit_Report_Name"
        Me.BNT_Edit_Report_Name.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BNT_Edit_Report_Name.Size = New System.Drawing.Size(23, 23)
        Me.BNT_Edit_Report_Name.TabIndex = 83
        Me.BNT_Edit_Report_Name.ToolTip = "Μετονομασία Μακέτας"
        Me.BNT_Edit_Report_Name.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.BTN_Refresh_Grid)
        Me.GroupControl3.Controls.Add(Me.BTN_Add_New_Col)
        Me.GroupControl3.Controls.Add(Me.Grid_Report)
        Me.GroupControl3.Controls.Add(Me.BTN_Edit_Report)
        Me.GroupControl3.Controls.Add(Me.BTN_Delete_Column)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 122)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(666, 323)
        Me.GroupControl3.TabIndex = 90
        Me.GroupControl3.Text = "Βήμα 3: Επιλογή Πεδίων Εκτύπωσης"
        '
        'BTN_Refresh_Grid
        '
        Me.BTN_Refresh_Grid.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh_Grid.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh_Grid.Location = New System.Drawing.Point(637, 26)
        Me.BTN_Refresh_Grid.Name = "BTN_Refresh_Grid"
        Me.BTN_Refresh_Grid.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Refresh_Grid.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Refresh_Grid.TabIndex = 90
        Me.BTN_Refresh_Grid.ToolTip = "Ανανέωση Πίνακα Πεδίων Εκτύπωσης"
        Me.BTN_Refresh_Grid.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'BTN_Add_New_Col
        '
        Me.BTN_Add_New_Col.ImageOptions.Image = CType(resources.GetObject("BTN_Add_New_Col.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_New_Col.Location = New System.Drawing.Point(637, 55)
        Me.BTN_Add_New_Col.Name = "BTN_Add_New_Col"
        Me.BTN_Add_New_Col.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Add_New_Col.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Add_New_Col.TabIndex = 89
        Me.BTN_Add_New_Col.ToolTip = "Προσθήκη Πεδίου Εκτύπωσης"
        Me.BTN_Add_New_Col.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Settings_Labels_Add_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 451)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_Labels_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Labels_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Ετικετών"
        CType(Me.Grid_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TXT_Kwd_Pinaka_Dedomenwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Pinakas_Dedomenwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TXT_Kwd_Maketas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Maketes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BTN_Delete_Column As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Edit_Report As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Add_Report As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Grid_Report As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_Report As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Pinakas_Dedomenwn As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Maketes As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents BNT_Edit_Report_Name As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Add_New_Col As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Delete_Report As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Refresh_Grid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Kwd_Pinaka_Dedomenwn As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwd_Maketas As DevExpress.XtraEditors.TextEdit
End Class
