' Declares one partial piece of a DevExpress XtraForm: the ribbon, grid, popup and editor controls
' as event-bound fields, plus culture, data and filter state shared by the form's other code. The
' constructor hands control creation to InitializeComponent, so these fields are only usable after
' it returns. Dispose releases the components container before the base form cleans up.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Spreadsheet
Imports DevExpress.Spreadsheet.Export.Xls
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraRichEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Yphresies_Kerdos
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other members of the partial class attach handlers to these controls with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_CHK_Syndromes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents GV_Ananewseis As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents CHK_Sxolia_Memo As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PopupContainerControl_Yphresies As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Yphresies_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Yphresies_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Yphresies As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Yphresies As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Yphresies As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem

    ''' <summary>
    ''' Specific cultures fix number and date formats, so the el-GR and en-US formatting does not
    ''' depend on the machine's regional settings.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture names are matched case-insensitively, so "En-Us" resolves to the same culture as
    ''' "en-US".
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Public and created empty with each form instance, so outside code can fill or read the same
    ''' DataSet.
    ''' </summary>
    Public TMP_DataSet As New DataSet()

    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' ReadOnly fixes only the reference; strings can still be added to or removed from the list.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on an explicit Dispose call, not from the finalizer, and skips the container
        ' when no components were registered.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub
End Class
