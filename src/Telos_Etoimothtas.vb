' Declares the form's designer-created controls and the fixed values it keeps: a label, a splash
' screen manager, a tooltip controller, and toolbar items for choosing a row filter and saving,
' deleting, updating or renaming filters. The constructor builds those controls, and Dispose
' releases the designer's component container.
Imports DevExpress.XtraEditors.Repository
Imports System.Globalization

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' CreateSpecificCulture ignores letter case, so "En-Us" resolves to en-US.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference; the DataSet's tables and rows can still change.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' AllowGrayed enables the third state, so a field holding "Pending" shows grayed, while "T"
    ''' and "F" show checked and unchecked.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "T",
        .ValueUnchecked = "F",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
        .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
    }

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
