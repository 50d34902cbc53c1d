' Declares controls and private state for a DevExpress form: ribbon bar items, a splash screen
' manager, a tooltip controller, Greek and US cultures, a scratch DataSet, a grid checkbox editor,
' a string list and a spreadsheet workbook. The constructor builds the designer controls, and
' Dispose releases the designer container before the base form.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Spreadsheet
Imports DevExpress.Spreadsheet.Export
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Parastatiko_Apo_Excel_Unitron
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem14 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Combo_Sthlh_Kwd_Ergostasiou As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo_Sthlh_Kwd_Ergostasiou As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Chk_Titloi As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' A checked cell stores "T" and an unchecked cell stores "F". AllowGrayed False rules out a
    ''' third, indeterminate value.
    ''' </summary>
    Private ReadOnly Col_Grid_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "T", .ValueUnchecked = "F"}
    Private ReadOnly Serial_Numbers_List As New List(Of String)()
    ''' <summary>
    ''' Unlike the other private fields this is not ReadOnly, so it can be reassigned after
    ''' construction.
    ''' </summary>
    Private XLS_Workbook As IWorkbook

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose and only when the designer created a
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
