Imports System.Globalization
Imports DevExpress.XtraEditors.Repository
Imports MySqlX
Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BTN_Oikonomikh_Kartela As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RDG_Energoi As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Energoi As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Misthodosia As DevExpress.XtraBars.BarButtonItem

    ' Shared CultureInfo image for all mains Forms.
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture names are matched without regard to case, so "En-Us" resolves to en-US.
    ''' </summary>
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")


    ' Shared Dataset for all sub_forms.
    ReadOnly TMP_DataSet As New DataSet()

    ' Variable to check if Paste grid Headers is enabled. It stops the Code from running twice , when pasting grid deaders , By pressing CTRL+ALT+C, or ALT+F+Y
    Dim Copy_Headers_Enabled As Boolean = False

    ' String for the SQL Query to fill the grid List
    Dim Query_GV_List As String = ""

    ' Holds the SQL table name of the Form
    Dim SQL_Table_Name As String = "m0_ergazomenoi"


    ''' <summary>
    ''' AcceptsReturn makes Enter add a new line inside the memo cell instead of ending the edit.
    ''' </summary>
    ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit() With {.AcceptsReturn = True}

    ''' <summary>
    ''' Three-state check editor for text columns: a cell holding "T" shows checked, "F" unchecked
    ''' and "Pending" grayed. AllowGrayed must stay on or the "Pending" state cannot be shown. The
    ''' empty caption leaves only the glyph in the cell.
    ''' </summary>
    ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit() With {.AllowGrayed = True, .ValueChecked = "T",
        .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "",
        .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    ''' <summary>
    ''' InitializeComponent creates and wires every WithEvents control, so no control may be used
    ''' before it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer and other managed objects must
        ' not be touched. components stays Nothing if the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class must always be disposed, whichever branch ran above, so the form's window
        ' handle and controls are released.
        MyBase.Dispose(disposing)
    End Sub
End Class
