' A DevExpress partial form that defines its cultures, a scratch DataSet, a default SQL table name
' and two grid editor templates: a multi-line memo and a three-state check box. The constructor
' builds the controls through InitializeComponent, and Dispose releases the designer container
' before the base form.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when no container-hosted components were added, so the
        ' check guards the call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container existed, so the form's own resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Energa As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup

#Region "Load_Form"

    ''' <summary>
    ''' The Greek culture formats 1.5 as "1,5", while the US culture below gives "1.5".
    ''' </summary>
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' Not ReadOnly, so it can be reassigned at run time.
    ''' </summary>
    Private SQL_Table_Name As String = "m1_b2b_astheneis"
    ''' <summary>
    ''' AcceptsReturn lets Enter insert a line break in a memo cell instead of ending the edit.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As RepositoryItemMemoEdit = New RepositoryItemMemoEdit With {.AcceptsReturn = True}

#End Region

#Region "Unthroubled_Functions"

    ''' <summary>
    ''' AllowGrayed adds a third state, and the cell stores the strings "T", "F" or "Pending"
    ''' instead of Boolean values, so a grayed box writes "Pending".
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

#End Region
End Class
