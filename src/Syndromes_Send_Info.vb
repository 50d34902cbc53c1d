' Partial definition of a DevExpress ribbon form that holds the designer-created controls
' alongside form-level state shared across the class: culture objects, grid query text, table
' names, a row-filter list and reusable grid cell editors. The constructor must run
' InitializeComponent before any of these controls are used. Dispose releases the designer
' container before handing off to the base form.
#Region "Imports"
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Spreadsheet
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess
Imports DevExpress.XtraEditors.Mask
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new object to one moves any Handles-bound
    ''' event handlers to that object.
    ''' </summary>
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_CHK_Syndromes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents BTN_Yphresies_Show As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Syndromh_add As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Syndromh_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Syndromh_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GV_Ananewseis As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents CHK_Sxolia_Memo As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Rythmish As DevExpress.XtraBars.BarButtonItem

#Region "Global DEFINITIONS"
    ''' <summary>
    ''' Greek and US English cultures are created once per form instance, and ReadOnly keeps both
    ''' references fixed.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Public and created eagerly, so outside code can reach the same DataSet as soon as the form
    ''' exists.
    ''' </summary>
    Public TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = "" ' Grid 1 Query
    ''' <summary>
    ''' Both query strings start empty, so they hold nothing until other code builds and assigns
    ''' them.
    ''' </summary>
    Private Query_GV_Ananewseis As String = ""

    ''' <summary>
    ''' These table names are not ReadOnly and can be reassigned after construction.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_syndromes"
    Private SQL_Table_Name_View2 As String = "m0_syndromes_ananewseis"
    ''' <summary>
    ''' ReadOnly fixes only the list reference, so its contents can still be added, removed or
    ''' cleared.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String) ' Row Filter

    ''' <summary>
    ''' This is a three-state check editor that maps the string "1" to checked, "0" to unchecked and
    ''' "Pending" to grayed. The cell values must therefore be those strings, not Boolean or numeric
    ''' values.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}
    ''' <summary>
    ''' The memo and text editors are built as a pair, a multi-line one and a single-line one, for
    ''' the same comments data.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo_Sxolia_Syndromhs As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Private ReadOnly Col_Grid_Text_Sxolia_Syndromhs As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_Ananewsh As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_Epektash As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_Pistwsh As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' The button editor and the two glyph buttons below are created once and reused. Both buttons
    ''' set IsLeft, so they sit on the left edge of the editor, labelled "Send" and "Delete".
    ''' </summary>
    Private ReadOnly Grid_Actions_ButtonEdit As New RepositoryItemButtonEdit
    Private ReadOnly Grid_Mail_Send_Button As New EditorButton(ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Αποστολή", .ToolTip = "Αποστολή Ενημέρωσης"}
    Private ReadOnly Grid_Delete_Button As New EditorButton(ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Διαγραφή", .ToolTip = "Διαγραφή Εγγραφής από τη Λίστα"}

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls that the WithEvents
    ''' fields point to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is released only on an explicit Dispose call, not from the finalizer path.
        ' The Nothing check covers designs where no component was added to the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must still run on both paths so that XtraForm releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
