' Declares a designer-generated DevExpress form that holds its controls as WithEvents fields, two
' fixed cultures, a scratch DataSet and two shared grid editor repository items, and releases its
' component container when disposed.
Imports System.Globalization
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BTN_Pelates_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Pelates As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Pelates As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Popup_Pelates As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Pelates As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Each form instance creates its own Greek and US English culture objects; culture names are
    ''' matched without regard to case, so "En-Us" resolves to the same culture as "en-US".
    ''' </summary>
    Private ReadOnly GR_Culture As System.Globalization.CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private ReadOnly Col_Grid_Memo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit With {
         .AcceptsReturn = True}              ' this allows line feed when in edit mode
    ''' <summary>
    ''' This tri-state editor stores strings instead of Booleans: a cell holding "T" shows checked,
    ''' "F" shows unchecked and "Pending" shows the grayed state, which only appears because
    ''' AllowGrayed is set.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "T",
        .ValueUnchecked = "F",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
        .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
    }

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposal is skipped when called from the finalizer (disposing False), and the Nothing
        ' check guards the case where no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, after the owned components, to release the form
        ' itself.
        MyBase.Dispose(disposing)
    End Sub

End Class
