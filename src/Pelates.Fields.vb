' Holds the shared state and grid column editors for a DevExpress form, plus its constructor and
' disposal. The fields are a temporary DataSet, two fixed cultures, lists and a dictionary of
' strings, paste counters and three flags. The repository items configure in-place editors for
' grid cells: check boxes that store string values, grid lookups created empty, a spin editor, and
' text editors with length caps and buffered change events. All of them are created by field
' initializers, so they exist before the constructor body runs; Dispose releases only the
' designer's component container and then hands off to the base class.
Imports System.Globalization
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' A culture-specific instance makes number text predictable regardless of the machine's
    ''' regional settings: with this culture 1234.5 formats as "1,234.5" and parses back from that
    ''' form.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")  'Για τον υπολογισμό όλων των ποσών και άλλων τιμών
    ''' <summary>
    ''' Under this culture the same value 1234.5 formats as "1.234,5", so text shown with it must
    ''' not be parsed with US_Culture, where "." is the decimal separator.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")  'Για την εμφάνιση όλων των ποσών και άλλων τιμών
    ''' <summary>
    ''' ReadOnly fixes only the reference; the list starts empty and its contents can still be added
    ''' or removed.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String)
    ''' <summary>
    ''' Starts empty; the dictionary maps each string key to its own list, and a duplicate key
    ''' passed to Add throws, while assigning through the indexer replaces the existing list.
    ''' </summary>
    Private ReadOnly Fr_dictionary As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' This list and Paste_List_Cols start empty with every new form.
    ''' </summary>
    Private ReadOnly Paste_List_Rows As New List(Of String)
    Private ReadOnly Paste_List_Cols As New List(Of String)
    ''' <summary>
    ''' This counter and Paste_First_Row both start at zero for each form instance.
    ''' </summary>
    Private Custom_Paste_Perasmata As Integer = 0
    Private Paste_First_Row As Integer = 0
    ''' <summary>
    ''' These three flags start False, so any behaviour they switch on is off until code sets them.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False
    Private Undo_Active As Boolean = False
    Private No_Need_To_Validate As Boolean = False

#Region "Grid column definitions"
    ''' <summary>
    ''' The editor writes the strings "1" and "0" to the cell instead of Boolean values, so the
    ''' bound column must hold those strings; with AllowGrayed False a click only toggles between
    ''' the two states.
    ''' </summary>
    Private ReadOnly Col_Grid_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
       .AllowGrayed = False,
       .ValueChecked = "1",
       .ValueUnchecked = "0"
       }
    ''' <summary>
    ''' Three-state variant: the grayed state stores the string "Pending", so a cell holding "1",
    ''' "0" or "Pending" shows checked, unchecked or grayed. The empty caption leaves only the
    ''' glyph, placed at the near edge, and the content is centered.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
       .AllowGrayed = True,
       .ValueChecked = "1",
       .ValueUnchecked = "0",
       .ValueGrayed = "Pending",
       .Caption = "",
       .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
       .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
       }
    ''' <summary>
    ''' These lookup editors are created with no data source or value and display members, so they
    ''' show no rows until those are assigned.
    ''' </summary>
    Private ReadOnly Col_Grid_LUE_DOY As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    Private ReadOnly Col_Grid_LUE_Timokatalogos As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    Private ReadOnly Col_Grid_LUE_Tropos_Eisprakshs As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    Private ReadOnly Col_Grid_LUE_Kathgoria1 As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    Private ReadOnly Col_Grid_LUE_Kathgoria2 As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    Private ReadOnly Right_Click_LUE_True_False As New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
    ''' <summary>
    ''' MinValue 0 stops the spinner from going below zero, and ValidateOnEnterKey makes Enter
    ''' validate the typed value. The firing mode is not set to Buffered here, unlike the text
    ''' editors below, so the 5000 ms delay does not govern when EditValueChanged fires.
    ''' </summary>
    Private ReadOnly Col_Grid_Spin_Orio_Pistwshs As New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit With
                                                    {
                                                        .MinValue = 0,
                                                        .ValidateOnEnterKey = True,
                                                        .EditValueChangedDelay = 5000
                                                    }
    ''' <summary>
    ''' In Buffered mode with a 5000 ms delay, EditValueChanged fires once the user stops typing for
    ''' five seconds, not on each keystroke; MaxLength 100 blocks the 101st typed character.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Epwnymia As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 100,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_Diakritiko As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 100,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' Same buffering as the other text editors, but typing stops at 30 characters.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Epwnymo As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 30,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' Capped at 15 characters, so a 16th keystroke is ignored.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Onoma As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 15,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_Epaggelma As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 100,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' Also limited to 15 characters, the same cap as Col_Grid_Text_Onoma.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_AFM As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 15,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_Dieythynsh As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 100,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' Limited to 20 characters, as are the two thl editors and the Fax editor that follow.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_TK As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 20,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' Allows up to 40 characters, between the 30 of the Epwnymo editor and the 100 of the
    ''' address-length fields.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Perioxh As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 40,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_thl1 As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 20,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_thl2 As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 20,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    Private ReadOnly Col_Grid_Text_Fax As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 20,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
    ''' <summary>
    ''' The longest cap among the contact editors, 60 characters, with the same five-second buffered
    ''' change event.
    ''' </summary>
    Private ReadOnly Col_Grid_Text_Email As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit With
                                                    {
                                                        .MaxLength = 60,
                                                        .EditValueChangedDelay = 5000,
                                                        .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered
                                                    }
#End Region

    ''' <summary>
    ''' VB runs the field initializers above after the base constructor and before this body, so
    ''' every repository item already exists when InitializeComponent builds the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit Dispose (disposing True) are managed components released; on the
        ' finalizer path they are left alone, and the null check covers a form whose designer
        ' created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own window and resources are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
