' Declares the designer half of a DevExpress XtraForm: the WithEvents control fields, plus
' form-level state such as two fixed cultures, a scratch DataSet, a table-name string, edit flags,
' numeric holders and three grid editor repository items. The constructor calls
' InitializeComponent and nothing else. Dispose releases the designer component container before
' handing off to the base form. The Imports line lets RepositoryItemTextEdit be named without its
' namespace.
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in any part of this partial class attach through Handles
    ''' clauses, and each field stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents BTN_Agora_Apo_Synolo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Pwlhsh_Apo_Synolo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Xronos_Periodou As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT_Posothta_Prev_Ananewsh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Epanafora_Hm_Enarkshs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BTN_Epanafora_Periodou As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Combo_Timh_Agoras_From As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Combo_Timh_Pwlhshs_From As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents RDG_Paraggelia As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Programmatismos_Hm_Enarkshs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Programmatismos_Enarkshs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TXT_Posothta_Prev_Epektash As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_Pelaths_Ypok_Perigrafh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pelaths_Ypok_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Fixed cultures created once per form instance, so values can be parsed or formatted with
    ''' Greek conventions (comma decimal separator) or US ones (point) whatever the machine's
    ''' current culture is.
    ''' </summary>
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Public, so code outside the form can read or replace it. It is created by the field
    ''' initializer, before the constructor body runs.
    ''' </summary>
    Public TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Private Query_GV_List As String = ""

    Private SQL_Table_Name As String = "m0_syndromes_ananewseis"
    ''' <summary>
    ''' Public fields for the caller to set. Until assigned they stay at their defaults of 0 and
    ''' False.
    ''' </summary>
    Public ID_Syndromhs As Integer
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long

    ''' <summary>
    ''' Stays 0 until code assigns it.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0
    ''' <summary>
    ''' Both hold Decimal values that start at 0.
    ''' </summary>
    Private Pososto_Ekptwshs As Decimal = 0
    Private Epipleon_Aksia As Decimal = 0

    ''' <summary>
    ''' Three separate editor instances. ReadOnly fixes only the references, so each instance's
    ''' properties can still be changed.
    ''' </summary>
    Private ReadOnly TextEdit_Ananewsh As New RepositoryItemTextEdit
    Private ReadOnly TextEdit_Epektash As New RepositoryItemTextEdit
    Private ReadOnly TextEdit_Pistwsh As New RepositoryItemTextEdit

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on managed disposal and only when it exists,
        ' while MyBase.Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
