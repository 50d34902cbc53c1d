<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pinakes_poleis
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
        Me.components = New System.ComponentModel.Container()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Add_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Edit_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Remove_Record = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Col_Kwd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Col_Onoma = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Refresh, Me.BTN_Add_Record, Me.BTN_Edit_Record, Me.BTN_Remove_Record})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 5
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(900, 150)
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh.Id = 1
        Me.BTN_Refresh.ImageOptions.Image = My.Resources.Resources.refresh_16x16
        Me.BTN_Refresh.LargeWidth = 80
        Me.BTN_Refresh.Name = "BTN_Refresh"
        '
        'BTN_Add_Record
        '
        Me.BTN_Add_Record.Caption = "Προσθήκη"
        Me.BTN_Add_Record.Id = 2
        Me.BTN_Add_Record.ImageOptions.Image = My.Resources.Resources.add_16x16
        Me.BTN_Add_Record.ImageOptions.LargeImage = My.Resources.Resources.add_32x32
        Me.BTN_Add_Record.Name = "BTN_Add_Record"
        Me.BTN_Add_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Caption = "Διαχείριση"
        Me.BTN_Edit_Record.Id = 3
        Me.BTN_Edit_Record.ImageOptions.Image = My.Resources.Resources.edit_16x16
        Me.BTN_Edit_Record.ImageOptions.LargeImage = My.Resources.Resources.edit_32x32
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Caption = "Διαγραφή"
        Me.BTN_Remove_Record.Id = 4
        Me.BTN_Remove_Record.ImageOptions.Image = My.Resources.Resources.remove_16x16
        Me.BTN_Remove_Record.ImageOptions.LargeImage = My.Resources.Resources.remove_32x32
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Αναζήτηση Δεδομένων"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Add_Record)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Edit_Record)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Remove_Record)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Διαχείριση Εγγραφών"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.Location = New System.Drawing.Point(0, 150)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.MenuManager = Me.RibbonControl1
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(900, 450)
        Me.Grid_List.TabIndex = 1
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Blue
        Me.GV_List.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GV_List.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Col_Kwd, Me.Col_Onoma})
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsBehavior.Editable = False
        Me.GV_List.OptionsView.ColumnAutoWidth = False
        '
        'Col_Kwd
        '
        Me.Col_Kwd.Caption = "Κωδ."
        Me.Col_Kwd.FieldName = "Κωδ."
        Me.Col_Kwd.Name = "Col_Kwd"
        Me.Col_Kwd.Visible = True
        Me.Col_Kwd.VisibleIndex = 0
        Me.Col_Kwd.Width = 70
        '
        'Col_Onoma
        '
        Me.Col_Onoma.Caption = "Όνομα Πόλης"
        Me.Col_Onoma.FieldName = "Όνομα Πόλης"
        Me.Col_Onoma.Name = "Col_Onoma"
        Me.Col_Onoma.Visible = True
        Me.Col_Onoma.VisibleIndex = 1
        Me.Col_Onoma.Width = 300
        '
        'Pinakes_poleis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.Grid_List)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = My.Resources.Resources.country_16x16
        Me.Name = "Pinakes_poleis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Πόλεις"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Add_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Edit_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Remove_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Col_Kwd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Col_Onoma As DevExpress.XtraGrid.Columns.GridColumn
End Class
