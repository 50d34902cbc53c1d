' Holds the shared state and the preconfigured in-grid editors for a DevExpress form, plus its
' constructor and disposal. The editors are built as field initializers, so they already exist
' before the constructor body runs. The constructor then calls InitializeComponent to create the
' designer controls. The lists, dictionaries and flags are kept at form level so that any of the
' form's methods can share them across calls.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Net.Mail
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Two fixed cultures, US English and Greek, so that numbers and dates can be parsed or
    ''' formatted the same way whatever the machine's regional settings are.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Row-filter strings, and a dictionary that maps a string key to a list of strings; both are
    ''' read-only references whose contents can still be changed.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String)
    Private ReadOnly Fr_dictionary As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Row and column string lists that, together with the counter and first-row index below, hold
    ''' state for a paste operation.
    ''' </summary>
    Private ReadOnly Paste_List_Rows As New List(Of String)
    Private ReadOnly Paste_List_Cols As New List(Of String)
    Private Custom_Paste_Perasmata As Integer = 0
    Private Paste_First_Row As Integer = 0
    ''' <summary>
    ''' Form-wide Boolean switches, all False at start; they are plain fields, so nothing resets
    ''' them automatically.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False
    Private Undo_Active As Boolean = False
    Private No_Need_To_Validate As Boolean = False
    ''' <summary>
    ''' Image cache whose keys compare case-insensitively with ordinal rules, so "A.png" and "a.png"
    ''' resolve to the same entry.
    ''' </summary>
    Private ReadOnly Dic_Images As New Dictionary(Of String, Image)(System.StringComparer.OrdinalIgnoreCase)

    '================  PICTUREEDIT REPOSITORY ================
    Private ReadOnly Col_Grid_PictureEdit As New RepositoryItemPictureEdit With {
        .SizeMode = PictureSizeMode.Squeeze
    }

    '================  CHECKBOX  ================
    Private ReadOnly Col_Grid_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "1", .ValueUnchecked = "0"}

    ''' <summary>
    ''' Three-state checkbox that stores its value as a string: "1" when checked, "0" when unchecked
    ''' and "Pending" when grayed. The column must therefore hold text values rather than Booleans.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    ''' <summary>
    ''' Lookup editors created here with no data source or columns set; any binding has to happen at
    ''' runtime before the grid uses them.
    ''' </summary>
    Private ReadOnly Col_Grid_LUE_Promhteyths As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_FPA_Pososto As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Mon_Metrhshs As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Dey_Mon_Metrhshs As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Typos_Eidous As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Kataskeyasths As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Omada As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_YpoOmada As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Oikogeneia As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_YpoOikogeneia As New RepositoryItemGridLookUpEdit

    ''' <summary>
    ''' A further lookup editor, also created empty here, with nothing set on it in this code.
    ''' </summary>
    Private ReadOnly Right_Click_LUE_True_False As New RepositoryItemGridLookUpEdit

    '================  SPIN VALUE EDITOR  ================
    Private ReadOnly Col_Grid_Spin_Timh_Kostous As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    ''' <summary>
    ''' Spin editors with MinValue 0, which blocks negative entries; ValidateOnEnterKey makes
    ''' pressing Enter validate the value.
    ''' </summary>
    Private ReadOnly Col_Grid_Spin_Timh_Agoras As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Yperxondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Xondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Lianikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Parametrika_Arithmos As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}

    '================  TEXTBOX  ================
    Private ReadOnly Col_Grid_Text_Antistoixia As New RepositoryItemTextEdit With {.MaxLength = 25, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    ''' <summary>
    ''' MaxLength caps input at 100 characters. The Buffered firing mode with a 5000 ms delay raises
    ''' EditValueChanged only after typing pauses for 5 seconds, instead of on every keystroke.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Perigrafh As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Deyterh_Perigrafh As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Barcode As New RepositoryItemTextEdit With {.MaxLength = 25, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Parametrika_Lektiko As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    '================  RICH TEXTBOX  ================
    Private ReadOnly Col_Grid_RichEdit_Synoptikh_Perigrafh_GR As New RepositoryItemRichTextEdit With {.DocumentFormat = DevExpress.XtraRichEdit.DocumentFormat.Html, .EditValueChangedDelay = 30000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}

    ''' <summary>
    ''' Builds the designer-defined controls. The repository items above are already initialized by
    ''' this point, because field initializers run before the constructor body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only on an explicit Dispose (disposing = True) and
        ' only if it was created. The base class is disposed in either case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
