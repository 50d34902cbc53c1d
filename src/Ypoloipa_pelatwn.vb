' Declares the designer-side state of a DevExpress ribbon form that shows a banded grid, with find
' and row-filter toggles, XLSX/PDF/DOCX export buttons and progress and splash indicators.
' Alongside the designer controls, it builds grid cell editors in code: button editors with
' left-side glyph buttons and check editors that store "T", "F" or "Pending" strings. It also
' holds cultures, a scratch DataSet, string lists and small result arrays shared by the form's
' other members. The constructor builds the controls, and Dispose releases the designer container.
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemRadioGroup4 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup15 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents AlertControl1 As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup5 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Εξαγγ As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BarStaticItem12 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem13 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl

    ''' <summary>
    ''' Both cultures are created once per form instance; culture names are case-insensitive, so
    ''' "En-Us" resolves to en-US.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference, so its tables and rows can still be added, cleared or
    ''' replaced.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Starts False on every new form instance.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' These repository editors are built in code rather than by the designer, and each form
    ''' instance gets its own.
    ''' </summary>
    Private ReadOnly Grid_Kartela_ButtonEdit As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private ReadOnly Grid_Mail_ButtonEdit As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private ReadOnly Grid_SMS_ButtonEdit As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit

    ' Ενεργοποίηση των Buttons που θα εμφανιστουν στα Repositories που μόλις φτιάξαμε
    Private ReadOnly Grid_Kartela_View_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Προβολή Αναλυτικής Καρτέλας"}
    ''' <summary>
    ''' Both mail buttons are glyph buttons with IsLeft set, so they sit on the editor's left edge,
    ''' as the other view and send buttons do.
    ''' </summary>
    Private ReadOnly Grid_Mail_View_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Προβολή Οικονομικής Καρτέλας PDF"}
    Private ReadOnly Grid_Mail_Send_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Αποστολή Οικονομικής Καρτέλας PDF"}
    Private ReadOnly Grid_SMS_View_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Προβολή Μηνύματος"}
    Private ReadOnly Grid_SMS_Send_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Αποστολή Μηνύματος"}

    ''' <summary>
    ''' Two-state editor that writes the strings "T" and "F", so any column it edits must hold text
    ''' rather than Boolean values.
    ''' </summary>
    Private ReadOnly Grid_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "T", .ValueUnchecked = "F"}
    ''' <summary>
    ''' The grayed third state maps to "Pending", the same text as Send_Result's default. This
    ''' editor and Grid_Result_Checkbox differ only in content alignment, Center here and Near
    ''' there.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
    Private ReadOnly Grid_Result_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Near}

    ''' <summary>
    ''' Both lists start empty for each form instance.
    ''' </summary>
    Private List_Apostoles_Euresh_Stoixeiwn_ERP As New List(Of String)
    Private List_Apostoles_Oikonomikh_Kartela_Pelath As New List(Of String)

    Public Send_Result As String = "Pending"
    ''' <summary>
    ''' An upper bound of 1 gives two slots, 0 and 1. The integers start at 0 and the strings at
    ''' Nothing, until other members fill them.
    ''' </summary>
    Public Kwd_Pelath_Array(1) As Integer
    Public Mail_Result_Array(1) As String
    ''' <summary>
    ''' Unlike Mail_Result_Array, this array is private, so other classes cannot read or write it.
    ''' </summary>
    Private SMS_Result_Array(1) As String

    ''' <summary>
    ''' Field initializers run before this body, so the cultures and repository editors already
    ''' exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only runs when called from Dispose(), not from a finalizer, and is skipped if no
        ' components were ever added to the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
