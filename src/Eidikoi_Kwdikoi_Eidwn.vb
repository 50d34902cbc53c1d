' Declares a DevExpress ribbon form that shows a banded grid and exposes designer-created buttons,
' editors and controllers as event-bound fields. It holds per-instance state: Greek and US
' cultures, a shared DataSet, query text, the table names used, a row-filter list and three
' reusable grid editors. The constructor builds the controls, and Dispose releases the designer
' container before the base form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.API.Native

Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_CHK_Syndromes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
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
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Code_add As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Code_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Code_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GV_Eidikoi_Kwdikoi As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents CHK_Sxolia_Memo As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' The cultures are created once per form. For 1234.5, el-GR formats "1.234,5" and en-US
    ''' formats "1,234.5". Culture names ignore case, so "En-Us" resolves to en-US.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Public TMP_DataSet As New DataSet

    ''' <summary>
    ''' Query texts start empty and the copy-headers flag starts off until set later.
    ''' </summary>
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    Dim Query_GV_Eidikoi_Kwdikoi As String = ""
    Dim SQL_Table_Name As String = "i00"
    Dim SQL_Table_Name_View2 As String = "i08"

    ''' <summary>
    ''' ReadOnly fixes only the list reference; items can still be added and removed.
    ''' </summary>
    ReadOnly Fr_Row_Filter_List As New List(Of String)

    ''' <summary>
    ''' Tri-state checkbox for string cells: "1" shows checked, "0" unchecked and "Pending" grayed.
    ''' The grayed state needs AllowGrayed set to True.
    ''' </summary>
    ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "1",
        .ValueUnchecked = "0",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
        .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
    }

    ''' <summary>
    ''' Separate editor instances, so each column's editor can be configured without affecting the
    ''' others.
    ''' </summary>
    ReadOnly TextEdit_Ananewsh As New RepositoryItemTextEdit ' Ανανέωση
    ReadOnly TextEdit_Epektash As New RepositoryItemTextEdit ' Επέκταση
    ReadOnly TextEdit_Pistwsh As New RepositoryItemTextEdit

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents fields stay Nothing until it
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so that the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub
End Class
