Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Class Eidh_Texn_Xar
    Inherits XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    'These Objects are created in Runtime.
    Private ReadOnly TMP_DataSet As New DataSet

    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")

    Private ReadOnly Fr_Row_Filter_List As New List(Of String)
    Private ReadOnly Fr_dictionary As New Dictionary(Of String, List(Of String))

    'CoPaste
    Private ReadOnly Paste_List_Rows As New List(Of String)
    Private ReadOnly Paste_List_Cols As New List(Of String)
    Private Custom_Paste_Perasmata As Integer = 0
    Private Paste_First_Row As Integer = 0

    Private Copy_Headers_Enabled As Boolean = False

    'Undo
    Private Undo_Active As Boolean = False


    Private No_Need_To_Validate As Boolean = False
    Private Ypoomada_Changed As Boolean = True

    'TX Checkboxes
    Private ReadOnly TX_Xarakthristika_List As New List(Of String)
    Private ReadOnly Dic_Images As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)

    'Controls GRID
    'Columns
    'Core
    Private ReadOnly Col_TX(10) As BandedGridColumn
    'Rest
    Private ReadOnly Col_Grid_PictureEdit As New RepositoryItemPictureEdit With {.SizeMode = PictureSizeMode.Squeeze}
    Private ReadOnly Col_Grid_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "1", .ValueUnchecked = "0"}

    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
       .AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center
   }

    'Repositories GRID
    'LupeEdit
    Private ReadOnly Col_Grid_LUE_Promhteyths As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_FPA_Pososto As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Mon_Metrhshs As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Dey_Mon_Metrhshs As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Typos_Eidous As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_Kataskeyasths As New RepositoryItemGridLookUpEdit
    Private ReadOnly Col_Grid_LUE_TX(10) As RepositoryItemGridLookUpEdit
    Private ReadOnly Right_Click_LUE_True_False As New RepositoryItemGridLookUpEdit

    'SpinEdit
    Private ReadOnly Col_Grid_Spin_Timh_Kostous As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Agoras As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Yperxondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Xondrikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Timh_Lianikhs As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    Private ReadOnly Col_Grid_Spin_Parametrika_Arithmos As New RepositoryItemSpinEdit With {.MinValue = 0, .ValidateOnEnterKey = True, .EditValueChangedDelay = 5000}
    'TextBox    
    Private ReadOnly Col_Grid_Text_Antistoixia As New RepositoryItemTextEdit With {.MaxLength = 25, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Perigrafh As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Deyterh_Perigrafh As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Barcode As New RepositoryItemTextEdit With {.MaxLength = 25, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}
    Private ReadOnly Col_Grid_Text_Parametrika_Lektiko As New RepositoryItemTextEdit With {.MaxLength = 100, .EditValueChangedDelay = 5000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}

    Private ReadOnly Col_Grid_RichEdit_Synoptikh_Perigrafh_GR As New RepositoryItemRichTextEdit With {.DocumentFormat = DevExpress.XtraRichEdit.DocumentFormat.Html, .EditValueChangedDelay = 30000, .EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered}

End Class
