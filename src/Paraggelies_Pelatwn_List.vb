' Declares the designer-generated part of a DevExpress form: its popup, list, search, button,
' ribbon, splash-screen and tooltip fields, two cultures, a dataset and some state fields. The
' constructor builds the controls, and Dispose releases the component container.
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Paraggelies_Pelatwn_List
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PopupContainerControl_Katastaseis As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Katastaseis_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Katastaseis_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Katastaseis As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Katastaseis As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Katastaseis As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Katastaseis As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Kathgories_Pelatwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' Each form instance creates its own culture objects when its fields are initialised.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture names are case-insensitive, so "En-Us" resolves to the en-US culture.
    ''' </summary>
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference; the tables inside this dataset can still change.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False

    Dim Query_GV_List As String = ""

    Private Custom_Calc_SUM As Double = 0

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so
    ''' nothing may touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), not from the
        ' finalizer, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class always runs its own cleanup, whichever branch was taken.
        MyBase.Dispose(disposing)
    End Sub

End Class
