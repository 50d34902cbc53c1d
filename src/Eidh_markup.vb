' A DevExpress ribbon form whose declared controls cover checked-combo filters, edit toggles,
' save, undo and layout buttons, a splash-screen manager and price and markup grid editors,
' alongside the form-level state those controls work with. The constructor builds the controls
' through InitializeComponent, and Dispose releases the designer's component container before
' handing off to the base form. The private fields hold state kept between grid events: a data
' set, two cultures, filter lists, the cell value captured before an edit, paste bookkeeping, mode
' flags and three cached DataRow references.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Linq.Expressions
Imports System.Net.Mime.MediaTypeNames
Imports DevExpress.CodeParser
Imports DevExpress.Utils.Filtering
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Selection
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraRichEdit.Commands.Internal
Imports DevExpress.XtraSpreadsheet.Layout
Imports DevExpress.Utils.Svg

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The bar item shows its value through the paired checked-combo repository item declared next,
    ''' so several entries can be ticked at once.
    ''' </summary>
    Friend WithEvents CHK_Omades_Eidwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Omades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents CHK_YpoOmades_Eidwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_YpoOmades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Kataskeyastes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Kataskeyastes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents CHK_Enable_Edit As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BTN_Undo_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Save_To_DB As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Show_Changed As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TXT_Changed_Values As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents BTN_Rythmish_Markup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Save_New_Times As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to or removed from this
    ''' DataSet while the form lives.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Culture names are case-insensitive, so "En-Us" resolves to en-US. Its decimal separator is a
    ''' period, so 1234.5 formatted as N2 gives "1,234.50".
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Under el-GR the separators are swapped, so the same 1234.5 formatted as N2 gives "1.234,50".
    ''' Keeping both cultures lets text be read or written in either form.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Both collections start empty and are never replaced. The dictionary maps each string key to
    ''' its own list of strings.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String), Fr_dictionary As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' These start as Nothing and hold a cell's raw and formatted text, so they can be compared or
    ''' restored.
    ''' </summary>
    Private Old_Cell_Value, Old_Cell_Value_Formated As String
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so code reading it must allow for that.
    ''' </summary>
    Private Paste_Cells() As GridCell
    Private ReadOnly Paste_List_Rows As New List(Of String), Paste_List_Cols As New List(Of String)
    ''' <summary>
    ''' Both counters start at zero.
    ''' </summary>
    Private Custom_Paste_Perasmata As Integer = 0, Paste_First_Row As Integer = 0
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Together with the flags on either side, this starts False, so the form opens with no special
    ''' copy, undo or validation mode active.
    ''' </summary>
    Private Undo_Active As Boolean = False
    Private No_Need_To_Validate As Boolean = False

    ''' <summary>
    ''' The editor writes the strings "1" and "0" to the cell instead of Boolean values. AllowGrayed
    ''' False limits it to those two states.
    ''' </summary>
    Private ReadOnly Col_Grid_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "1", .ValueUnchecked = "0"}
    ''' <summary>
    ''' A third, grayed state is stored as the string "Pending". The empty caption with near glyph
    ''' alignment draws the box alone, centred in the cell.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0",
                                  .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
    ''' <summary>
    ''' The editor is created empty; no data source or columns are set on it here.
    ''' </summary>
    Private ReadOnly Right_Click_LUE_True_False As New RepositoryItemGridLookUpEdit()

    ''' <summary>
    ''' Each price column gets its own instance, so changing one column's settings leaves the others
    ''' alone. ValidateOnEnterKey makes Enter commit and validate the typed value. The 5000 ms delay
    ''' governs EditValueChanged when the buffered firing mode is in use.
    ''' </summary>
    Private ReadOnly Col_Grid_Spin_Timh_Kostous As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Agoras As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Yperxondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Xondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Lianikhs As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}

    ''' <summary>
    ''' These three markup editors use the same MinValue, Enter validation and delay settings as the
    ''' price editors above.
    ''' </summary>
    Private ReadOnly Col_Grid_Spin_Markup_L As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Markup_X As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Markup_Y As New RepositoryItemSpinEdit With {.MinValue = 0D, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}

    ''' <summary>
    ''' These are declared without a value, so each is Nothing until a row is assigned.
    ''' </summary>
    Private DR_Timok_L As DataRow
    Private DR_Timok_X As DataRow
    Private DR_Timok_Y As DataRow

    ''' <summary>
    ''' InitializeComponent must run first, because it creates every WithEvents control declared
    ''' above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A True argument means an explicit Dispose call, so the designer container and the
        ' components it owns are released. A False argument skips this step.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
