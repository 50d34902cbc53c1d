' Partial designer-side declaration of a DevExpress form. It releases designer components on
' disposal and declares the ribbon buttons. It also holds the form's state: two fixed cultures, a
' dataset, a query string, a default table name, grid editors for checkbox and picture cells, and
' an image cache.
Imports System.Data
Imports DevExpress.Spreadsheet.CondFormatting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views
Imports SelteVel_ERP_Manager.MySQL_Functions
Imports SelteVel_ERP_Manager.Functions
Imports SelteVel_ERP_Manager.GridView_Functions
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Imaging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Settings_M1_Akoustika_Typoi
    Inherits DevExpress.XtraEditors.XtraForm

    'Το Form overrides τη διαδικασία dispose για να καθαρίσει τη λίστα των στοιχείων.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal; when a finalizer triggers
        ' the call, the managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Απαιτείται από τον Σχεδιαστή Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BTN_Parts_BTE_Thin_Tubes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Parts_Custom_Megafwna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Parts_RIC_Open_Megafwna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Parts_RIC_Closed_Megafwna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Parts_RIC_Closed_Kalwdia As DevExpress.XtraBars.BarButtonItem

    ' Define the culture
    Private ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' el-GR uses a comma as its decimal separator and en-US uses a dot, so parsing with the wrong
    ''' culture changes numeric values.
    ''' </summary>
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference; the dataset's tables can still change during the form's
    ''' life.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New System.Data.DataSet

    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Private SQL_Table_Name As String = "m1_akoustika_typoi"

    ''' <summary>
    ''' Cell values map to strings: "T" is checked, "F" is unchecked, and "Pending" is the third,
    ''' grayed state.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As RepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center, .Caption = ""}
    ''' <summary>
    ''' Zoom scales each picture to fit the cell while keeping its aspect ratio.
    ''' </summary>
    Private ReadOnly Grid_PictureEdit As RepositoryItemPictureEdit = New RepositoryItemPictureEdit With {.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom}
    ''' <summary>
    ''' Keys ignore case, so "A.png" and "a.png" share one entry.
    ''' </summary>
    Private ReadOnly Dic_Images As New Dictionary(Of String, System.Drawing.Image)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
