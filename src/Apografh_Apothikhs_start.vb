' Partial DevExpress form class that holds designer-managed controls and the form's shared state:
' Greek and US cultures, a scratch DataSet, private flags and query text, and two public ID
' strings that outside code can set. The constructor builds the controls, and Dispose frees the
' component container before the base form.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPdfViewer.Commands

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Allagh_Kostous_Eidwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem

    ''' <summary>
    ''' Both cultures are created once per form, so Greek or US number and date formats are
    ''' available to every method of the form.
    ''' </summary>
    ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As DataSet = New DataSet()
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Private Only_View As Boolean = False

    Public Apografh_ID As String = ""
    Public Xwros_ID As String = ""

    Private Found_On_Type As String = ""

    ''' <summary>
    ''' The grayed state is allowed, so a cell value of "1" shows checked, "0" shows unchecked and
    ''' "Pending" shows the third, grayed state.
    ''' </summary>
    ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
            .AllowGrayed = True,
            .ValueChecked = "1",
            .ValueUnchecked = "0",
            .ValueGrayed = "Pending",
            .Caption = "",
            .GlyphAlignment = HorzAlignment.Near,
            .ContentAlignment = HorzAlignment.Center
        }

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is checked for Nothing before it is disposed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
