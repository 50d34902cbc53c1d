' Holds the designer-managed half of an XtraForm: disposal of the component container, ribbon bar
' items bound with WithEvents, and form-level state. That state covers Greek and US cultures, a
' scratch DataSet, identifiers that callers set, import and export movement codes copied from the
' Apografh_Apothikhs form, and a tri-state checkbox editor for grid cells.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports System.Globalization
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.DataAccess.Excel
Imports DevExpress.Spreadsheet
Imports DevExpress.Office
Imports DevExpress.XtraGrid.Views.BandedGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit Dispose, when disposing is True,
        ' but base disposal runs in every case so the form's own resources are released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BTN_Allagh_Kostous_Eidwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BTN_Epanafora_Posothtas As DevExpress.XtraBars.BarButtonItem

#Region "Variables"
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False

    Private Query_GV_List As String = ""
    Private Only_View As Boolean = False
    ''' <summary>
    ''' These identifiers are public so callers can assign them before showing the form, and an
    ''' empty string means none has been set.
    ''' </summary>
    Public Apografh_ID As String = ""
    Public Xwros_ID As String = ""
    Public Kwd_Apothikhs As String
    Public Kwd_Katasthmatos As String
    ''' <summary>
    ''' Field initializers run while the form is being constructed, before InitializeComponent, so
    ''' both lookups on the Apografh_Apothikhs form must already hold a value when this form is
    ''' created.
    ''' </summary>
    Private Kwd_Kin_Eis As String = Apografh_Apothikhs.LUE_Kin_Eisagwghs.EditValue.ToString()
    Private Kwd_Kin_Eks As String = Apografh_Apothikhs.LUE_Kin_Eksagwghs.EditValue.ToString()

    ''' <summary>
    ''' Checked cells store "1", unchecked cells store "0" and the grayed third state stores
    ''' "Pending", so the bound column must hold those strings.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
    .AllowGrayed = True,
    .ValueChecked = "1",
    .ValueUnchecked = "0",
    .ValueGrayed = "Pending",
    .GlyphAlignment = HorzAlignment.Near,
    .ContentAlignment = HorzAlignment.Center,
    .Caption = ""}

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
