<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Apothikh_Eidh_Import_Maketes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apothikh_Eidh_Import_Maketes))
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Delete = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Add = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Rename_Maketa = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Delete_Maketa = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Add_Maketa = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Maketes = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_STX_Pedia = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_STX_Omada = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_STX_Xarakthristika = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Parakolouthei_STX = New DevExpress.XtraEditors.CheckEdit()
        Me.BTN_Refresh_Pedia_List = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Xls_Export = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.LUE_Maketes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.CHK_Parakolouthei_STX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(5, 675)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1116, 34)
        Me.Group_OK_Cancel.TabIndex = 47
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(951, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(160, 24)
        Me.BTN_Cancel.TabIndex = 5
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.MemoEdit1)
        Me.GroupControl1.Controls.Add(Me.Grid_List)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 108)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(1116, 561)
        Me.GroupControl1.TabIndex = 48
        Me.GroupControl1.Text = "GroupControl1"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MemoEdit1.EditValue = resources.GetString("MemoEdit1.EditValue")
        Me.MemoEdit1.Location = New System.Drawing.Point(5, 460)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(1106, 96)
        Me.MemoEdit1.TabIndex = 49
        '
        'Grid_List
        '
        Me.Grid_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_List.Location = New System.Drawing.Point(5, 5)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1106, 409)
        Me.Grid_List.TabIndex = 48
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.BTN_Delete)
        Me.GroupControl3.Controls.Add(Me.BTN_Add)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 420)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(1106, 34)
        Me.GroupControl3.TabIndex = 47
        Me.GroupControl3.Text = "GroupControl1"
        '
        'BTN_Delete
        '
        Me.BTN_Delete.ImageOptions.Image = CType(resources.GetObject("BTN_Delete.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete.Location = New System.Drawing.Point(171, 5)
        Me.BTN_Delete.Name = "BTN_Delete"
        Me.BTN_Delete.Size = New System.Drawing.Size(160, 24)
        Me.BTN_Delete.TabIndex = 52
        Me.BTN_Delete.Text = "Αφαίρεση Πεδίου"
        '
        'BTN_Add
        '
        Me.BTN_Add.ImageOptions.Image = CType(resources.GetObject("BTN_Add.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add.Location = New System.Drawing.Point(5, 5)
        Me.BTN_Add.Name = "BTN_Add"
        Me.BTN_Add.Size = New System.Drawing.Size(160, 24)
        Me.BTN_Add.TabIndex = 52
        Me.BTN_Add.Text = "Προσθήκη Πεδίου"
        '
        'BTN_Rename_Maketa
        '
        Me.BTN_Rename_Maketa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Rename_Maketa.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Maketa.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Maketa.Location = New System.Drawing.Point(770, 4)
        Me.BTN_Rename_Maketa.Name = "BTN_Rename_Maketa"
        Me.BTN_Rename_Maketa.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Rename_Maketa.Size = New System.Drawing.Size(20, 22)
        Me.BTN_Rename_Maketa.TabIndex = 55
        Me.BTN_Rename_Maketa.Text = "Μετονομασία Μακέτας"
        Me.BTN_Rename_Maketa.ToolTip = "Μετονομασία Μακέτας"
        '
        'BTN_Delete_Maketa
        '
        Me.BTN_Delete_Maketa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Delete_Maketa.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Maketa.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Maketa.Location = New System.Drawing.Point(796, 4)
        Me.BTN_Delete_Maketa.Name = "BTN_Delete_Maketa"
        Me.BTN_Delete_Maketa.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Delete_Maketa.Size = New System.Drawing.Size(20, 22)
        Me.BTN_Delete_Maketa.TabIndex = 54
        Me.BTN_Delete_Maketa.Text = "Διαγραφή Μακέτας"
        Me.BTN_Delete_Maketa.ToolTip = "Διαγραφή Μακέτας"
        '
        'BTN_Add_Maketa
        '
        Me.BTN_Add_Maketa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Add_Maketa.ImageOptions.Image = CType(resources.GetObject("BTN_Add_Maketa.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_Maketa.Location = New System.Drawing.Point(744, 4)
        Me.BTN_Add_Maketa.Name = "BTN_Add_Maketa"
        Me.BTN_Add_Maketa.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Add_Maketa.Size = New System.Drawing.Size(20, 22)
        Me.BTN_Add_Maketa.TabIndex = 53
        Me.BTN_Add_Maketa.Text = "Προσθήκη Μακέτας"
        Me.BTN_Add_Maketa.ToolTip = "Προσθήκη Μακέτας"
        '
        'LUE_Maketes
        '
        Me.LUE_Maketes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_Maketes.Location = New System.Drawing.Point(97, 5)
        Me.LUE_Maketes.Name = "LUE_Maketes"
        Me.LUE_Maketes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Maketes.Properties.PopupView = Me.GridLookUpEdit1View
        Me.LUE_Maketes.Size = New System.Drawing.Size(615, 20)
        Me.LUE_Maketes.TabIndex = 49
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl2.TabIndex = 51
        Me.LabelControl2.Text = "Επιλογή Μακέτας:"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.BTN_Add_Maketa)
        Me.GroupControl2.Controls.Add(Me.BTN_Rename_Maketa)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.BTN_Delete_Maketa)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.LAB_STX_Pedia)
        Me.GroupControl2.Controls.Add(Me.LAB_STX_Omada)
        Me.GroupControl2.Controls.Add(Me.LAB_STX_Xarakthristika)
        Me.GroupControl2.Controls.Add(Me.CHK_Parakolouthei_STX)
        Me.GroupControl2.Controls.Add(Me.BTN_Refresh_Pedia_List)
        Me.GroupControl2.Controls.Add(Me.BTN_Xls_Export)
        Me.GroupControl2.Controls.Add(Me.LUE_Maketes)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 12)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(1116, 90)
        Me.GroupControl2.TabIndex = 53
        Me.GroupControl2.Text = "GroupControl2"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(97, 69)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl4.TabIndex = 57
        Me.LabelControl4.Text = "Απαιτούμενα Χαρακτηριστικά:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(97, 50)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(125, 13)
        Me.LabelControl3.TabIndex = 57
        Me.LabelControl3.Text = "Απαιτούμενα Πεδία Ειδών:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(97, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl1.TabIndex = 57
        Me.LabelControl1.Text = "Επιλεγμένη Ομάδα:"
        '
        'LAB_STX_Pedia
        '
        Me.LAB_STX_Pedia.Location = New System.Drawing.Point(245, 50)
        Me.LAB_STX_Pedia.Name = "LAB_STX_Pedia"
        Me.LAB_STX_Pedia.Size = New System.Drawing.Size(4, 13)
        Me.LAB_STX_Pedia.TabIndex = 56
        Me.LAB_STX_Pedia.Text = "-"
        '
        'LAB_STX_Omada
        '
        Me.LAB_STX_Omada.Location = New System.Drawing.Point(245, 31)
        Me.LAB_STX_Omada.Name = "LAB_STX_Omada"
        Me.LAB_STX_Omada.Size = New System.Drawing.Size(4, 13)
        Me.LAB_STX_Omada.TabIndex = 56
        Me.LAB_STX_Omada.Text = "-"
        '
        'LAB_STX_Xarakthristika
        '
        Me.LAB_STX_Xarakthristika.Location = New System.Drawing.Point(245, 69)
        Me.LAB_STX_Xarakthristika.Name = "LAB_STX_Xarakthristika"
        Me.LAB_STX_Xarakthristika.Size = New System.Drawing.Size(4, 13)
        Me.LAB_STX_Xarakthristika.TabIndex = 56
        Me.LAB_STX_Xarakthristika.Text = "-"
        '
        'CHK_Parakolouthei_STX
        '
        Me.CHK_Parakolouthei_STX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_Parakolouthei_STX.Location = New System.Drawing.Point(849, 5)
        Me.CHK_Parakolouthei_STX.Name = "CHK_Parakolouthei_STX"
        Me.CHK_Parakolouthei_STX.Properties.Caption = "Παρακολουθεί Συγκριτικά Τεχνικά Χαρακτηριστικά"
        Me.CHK_Parakolouthei_STX.Size = New System.Drawing.Size(262, 20)
        Me.CHK_Parakolouthei_STX.TabIndex = 54
        '
        'BTN_Refresh_Pedia_List
        '
        Me.BTN_Refresh_Pedia_List.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Refresh_Pedia_List.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh_Pedia_List.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh_Pedia_List.Location = New System.Drawing.Point(718, 4)
        Me.BTN_Refresh_Pedia_List.Name = "BTN_Refresh_Pedia_List"
        Me.BTN_Refresh_Pedia_List.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Refresh_Pedia_List.Size = New System.Drawing.Size(20, 22)
        Me.BTN_Refresh_Pedia_List.TabIndex = 53
        Me.BTN_Refresh_Pedia_List.Text = "Ανανέωση Λίστας Πεδίων Μακέτας"
        Me.BTN_Refresh_Pedia_List.ToolTip = "Ανανέωση Λίστας Πεδίων Μακέτας"
        '
        'BTN_Xls_Export
        '
        Me.BTN_Xls_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Xls_Export.ImageOptions.Image = CType(resources.GetObject("BTN_Xls_Export.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Xls_Export.Location = New System.Drawing.Point(822, 4)
        Me.BTN_Xls_Export.Name = "BTN_Xls_Export"
        Me.BTN_Xls_Export.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Xls_Export.Size = New System.Drawing.Size(20, 22)
        Me.BTN_Xls_Export.TabIndex = 52
        Me.BTN_Xls_Export.Text = "Εξαγωγή Πεδίων Μακέτας σε Excel"
        Me.BTN_Xls_Export.ToolTip = "Εξαγωγή Πεδίων Μακέτας σε Excel"
        '
        'Apothikh_Eidh_Import_Maketes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 715)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.IconOptions.Image = CType(resources.GetObject("Apothikh_Eidh_Import_Maketes.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "Apothikh_Eidh_Import_Maketes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Μακετών (Εισαγωγής Ειδών Αποθήκης)"
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.LUE_Maketes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.CHK_Parakolouthei_STX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Maketes As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BTN_Add As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Delete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Add_Maketa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BTN_Delete_Maketa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Xls_Export As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BTN_Refresh_Pedia_List As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Parakolouthei_STX As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LAB_STX_Pedia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_STX_Omada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_STX_Xarakthristika As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Rename_Maketa As DevExpress.XtraEditors.SimpleButton
End Class
