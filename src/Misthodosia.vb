' Declares part of a DevExpress ribbon form. It holds the constructor, disposal, the
' designer-created bar items and editors, and fields for two cultures, a scratch DataSet, a table
' name and grid column editors. The constructor only calls InitializeComponent. The other members
' are fields that the form's other code reads and sets.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraPrinting.Preview
Imports Microsoft.Win32.TaskScheduler

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly and not from the finalizer. The Nothing check covers a form that has no
        ' component container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs last, so the child components are disposed before the form releases
        ' its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so Handles clauses can attach to them. Assigning a new
    ''' object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents BTN_Add_Mass As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DT_Date_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Date_Apo As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DT_Date_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Date_Ews As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Combo_Katasthma As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo_Katasthma As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Combo_Ergazomenos As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo_Ergazomenos As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Combo_Typos As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo_Typos As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' The two cultures format values differently. With the "N1" format, 1234.5 becomes "1.234,5"
    ''' in el-GR and "1,234.5" in en-US.
    ''' </summary>
    ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to or cleared from this
    ''' DataSet.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' The query text starts empty, and the table name starts as this literal. Both are Dim fields,
    ''' so other code can reassign them.
    ''' </summary>
    Dim Query_GV_List As String = ""

    Dim SQL_Table_Name As String = "m0_ergazomenoi_misthodosia"
    ''' <summary>
    ''' These three names stay Nothing until they are assigned.
    ''' </summary>
    Dim Paroxh1_Name As String
    Dim Paroxh2_Name As String
    Dim Paroxh3_Name As String

    ''' <summary>
    ''' AllowGrayed gives the check box a third state. A cell value of "T" shows as checked, "F" as
    ''' unchecked and "Pending" as grayed. Every column that uses this single instance shares these
    ''' settings.
    ''' </summary>
    ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    'COLUMNS REPOSITORY ITEMS
    ReadOnly TextEdit_Christmas As New RepositoryItemTextEdit
    ''' <summary>
    ''' These editors are created with default settings. Because they are ReadOnly, the same
    ''' instances stay in use for the life of the form.
    ''' </summary>
    ReadOnly TextEdit_Pasxa As New RepositoryItemTextEdit
    ReadOnly TextEdit_Adeia As New RepositoryItemTextEdit
    ReadOnly Textedit_Bonus As New RepositoryItemTextEdit


End Class
