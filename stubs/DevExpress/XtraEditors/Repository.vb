' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Repository: the RepositoryItem* editor settings), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Reads rows and fields of any data source the editors are bound to (DataTable, DataView, lists).</summary>
    Friend NotInheritable Class DataHelper
        Private Sub New()
        End Sub

        Friend Shared Function GetList(dataSource As Object) As IList
            If dataSource Is Nothing Then Return Nothing
            Try
                Return TryCast(ListBindingHelper.GetList(dataSource, ""), IList)
            Catch
                Return TryCast(dataSource, IList)
            End Try
        End Function

        Friend Shared Function GetField(row As Object, member As String) As Object
            If row Is Nothing Then Return Nothing
            If String.IsNullOrEmpty(member) Then Return row
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then
                If drv.Row.Table.Columns.Contains(member) Then Return drv(member)
                Return Nothing
            End If
            Dim dr = TryCast(row, DataRow)
            If dr IsNot Nothing Then
                If dr.Table.Columns.Contains(member) Then Return dr(member)
                Return Nothing
            End If
            Dim pd = TypeDescriptor.GetProperties(row).Find(member, True)
            If pd Is Nothing Then Return Nothing
            Return pd.GetValue(row)
        End Function

        Friend Shared Function GetFieldNames(dataSource As Object) As List(Of String)
            Dim names As New List(Of String)
            Dim l = GetList(dataSource)
            If l Is Nothing Then Return names
            Dim dv = TryCast(l, DataView)
            If dv IsNot Nothing Then
                For Each c As DataColumn In dv.Table.Columns
                    names.Add(c.ColumnName)
                Next
                Return names
            End If
            Try
                For Each pd As PropertyDescriptor In ListBindingHelper.GetListItemProperties(l)
                    names.Add(pd.Name)
                Next
            Catch
            End Try
            Return names
        End Function

        ''' <summary>Loose key comparison: 5 (Integer) matches 5 (Long), "5" and 5D.</summary>
        Friend Shared Function KeysEqual(a As Object, b As Object) As Boolean
            Dim an = a Is Nothing OrElse TypeOf a Is DBNull
            Dim bn = b Is Nothing OrElse TypeOf b Is DBNull
            If an OrElse bn Then Return an AndAlso bn
            If a.Equals(b) Then Return True
            If IsNumber(a) AndAlso IsNumber(b) Then
                Try
                    Return Convert.ToDecimal(a) = Convert.ToDecimal(b)
                Catch
                    Return False
                End Try
            End If
            Return String.Equals(Convert.ToString(a).Trim(), Convert.ToString(b).Trim(), StringComparison.Ordinal)
        End Function

        Friend Shared Function IsNumber(o As Object) As Boolean
            Return IsNumberType(o.GetType())
        End Function

        Friend Shared Function IsNumberType(t As Type) As Boolean
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    Return True
            End Select
            Return False
        End Function
    End Class

    Partial Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private fMaxLength As Integer
        Private fPasswordChar As Char = ChrW(0)
        Private fMask As MaskProperties
        Private fMaskSettings As MaskSettings

        Public Property MaxLength As Integer
            Get
                Return fMaxLength
            End Get
            Set(value As Integer)
                fMaxLength = value
                NotifyChanged()
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return fPasswordChar
            End Get
            Set(value As Char)
                fPasswordChar = value
                NotifyChanged()
            End Set
        End Property

        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property ValidateOnEnterKey As Boolean
        Public Property NullValuePrompt As String
        Public Property BeepOnError As Boolean
        Public Property AutoComplete As Boolean

        ''' <summary>The mask expression (kept in Mask.EditMask).</summary>
        Public Property EditMask As String
            Get
                Return Mask.EditMask
            End Get
            Set(value As String)
                Mask.EditMask = If(value, "")
                If Mask.MaskType = MaskType.None AndAlso Mask.EditMask <> "" AndAlso "nNcCfFdDpP".IndexOf(Mask.EditMask(0)) >= 0 Then Mask.MaskType = MaskType.Numeric
                NotifyChanged()
            End Set
        End Property

        Public ReadOnly Property Mask As MaskProperties
            Get
                If fMask Is Nothing Then fMask = New MaskProperties()
                Return fMask
            End Get
        End Property

        Public ReadOnly Property MaskSettings As MaskSettings
            Get
                If fMaskSettings Is Nothing Then fMaskSettings = New MaskSettings()
                Return fMaskSettings
            End Get
        End Property

        ''' <summary>The .NET format string of the numeric mask, or Nothing ("n2", "c2", "f0"...).</summary>
        Friend Function NumericMask() As String
            Dim m As String = Nothing
            If fMaskSettings IsNot Nothing Then m = fMaskSettings.MaskExpression
            If String.IsNullOrEmpty(m) AndAlso fMask IsNot Nothing AndAlso fMask.MaskType = MaskType.Numeric Then m = fMask.EditMask
            If String.IsNullOrEmpty(m) AndAlso fMask IsNot Nothing AndAlso fMask.MaskType = MaskType.None AndAlso Not String.IsNullOrEmpty(fMask.EditMask) Then
                If "nNcCfFdDpP".IndexOf(fMask.EditMask(0)) >= 0 Then m = fMask.EditMask
            End If
            If String.IsNullOrEmpty(m) Then Return Nothing
            If "nNcCfFdDpP#0".IndexOf(m(0)) < 0 Then Return Nothing
            Return m
        End Function

        ''' <summary>The number of decimals a numeric mask shows ("n2" 2, "f0" 0, "#,##0.00 €" 2).</summary>
        Friend Shared Function MaskDecimals(m As String) As Integer
            If String.IsNullOrEmpty(m) Then Return 0
            If "nNcCfFdDpP".IndexOf(m(0)) >= 0 Then
                Dim n As Integer
                If m.Length > 1 AndAlso Integer.TryParse(m.Substring(1), n) Then Return Math.Min(n, 10)
                If "cCnNfF".IndexOf(m(0)) >= 0 Then Return 2
                Return 0
            End If
            Dim dot = m.IndexOf("."c)
            If dot < 0 Then Return 0
            Dim c = 0
            For i = dot + 1 To m.Length - 1
                If m(i) = "0"c OrElse m(i) = "#"c Then c += 1 Else Exit For
            Next
            Return c
        End Function

        ''' <summary>Reads a number typed with separators and a currency sign.</summary>
        Friend Shared Function TryParseNumber(text As String, ByRef d As Decimal) As Boolean
            If text Is Nothing Then Return False
            Dim sb As New System.Text.StringBuilder()
            For Each ch In text
                If Char.IsDigit(ch) OrElse ch = "-"c OrElse ch = "."c OrElse ch = ","c Then sb.Append(ch)
            Next
            Return Decimal.TryParse(sb.ToString(), Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d)
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New TextEdit()
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
        Public Property AcceptsReturn As Boolean = True
        Public Property LinesCount As Integer
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New MemoEdit()
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private ReadOnly fButtons As New EditorButtonCollection()
        Private fTextEditStyle As TextEditStyles

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            fButtons.Changed = AddressOf NotifyChanged
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return fButtons
            End Get
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return fTextEditStyle
            End Get
            Set(value As TextEditStyles)
                fTextEditStyle = value
                NotifyChanged()
            End Set
        End Property


        Protected Friend Overridable Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ButtonEdit()
        End Function
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property PopupFormMinSize As Size
        Public Property PopupSizeable As Boolean = True
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Private ReadOnly fItems As New ComboBoxItemCollection()

        Public Sub New()
            fItems.Changed = AddressOf NotifyChanged
        End Sub

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return fItems
            End Get
        End Property

        Public Property DropDownRows As Integer = 7
        Public Property Sorted As Boolean

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ComboBoxEdit()
        End Function
    End Class

    ''' <summary>Common part of lookups: DataSource mapped by ValueMember (EditValue) and DisplayMember (text).</summary>
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase
        Private fDataSource As Object
        Private fDisplayMember As String = ""
        Private fValueMember As String = ""

        Public Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                NotifyChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return fDisplayMember
            End Get
            Set(value As String)
                fDisplayMember = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return fValueMember
            End Get
            Set(value As String)
                fValueMember = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property PopupFilterMode As PopupFilterMode
        Public Property SearchMode As SearchMode
        Public Property PopupWidth As Integer

        ''' <summary>The rows of the data source (DataRowView for tables).</summary>
        Friend Function GetRows() As IList
            Dim l = DataHelper.GetList(fDataSource)
            If l Is Nothing Then Return New ArrayList()
            Return l
        End Function

        Friend Function GetKeyValue(index As Integer) As Object
            Dim rows = GetRows()
            If index < 0 OrElse index >= rows.Count Then Return Nothing
            Return DataHelper.GetField(rows(index), fValueMember)
        End Function

        Friend Function EffectiveDisplayMember() As String
            If fDisplayMember <> "" Then Return fDisplayMember
            Return fValueMember
        End Function

        Friend Function GetIndexByKeyValue(keyValue As Object) As Integer
            If keyValue Is Nothing OrElse TypeOf keyValue Is DBNull Then Return -1
            Dim rows = GetRows()
            For i = 0 To rows.Count - 1
                If DataHelper.KeysEqual(DataHelper.GetField(rows(i), fValueMember), keyValue) Then Return i
            Next
            Return -1
        End Function

        Public Function GetDataSourceRowByKeyValue(keyValue As Object) As Object
            Dim i = GetIndexByKeyValue(keyValue)
            If i < 0 Then Return Nothing
            Return GetRows()(i)
        End Function

        Public Function GetDataSourceRowByDisplayValue(displayValue As Object) As Object
            If displayValue Is Nothing OrElse TypeOf displayValue Is DBNull Then Return Nothing
            Dim rows = GetRows()
            Dim dm = EffectiveDisplayMember()
            For i = 0 To rows.Count - 1
                If DataHelper.KeysEqual(DataHelper.GetField(rows(i), dm), displayValue) Then Return rows(i)
            Next
            Return Nothing
        End Function

        Friend Function GetDataSourceRowByIndex(index As Integer) As Object
            Dim rows = GetRows()
            If index < 0 OrElse index >= rows.Count Then Return Nothing
            Return rows(index)
        End Function

        Public Function GetDisplayTextByKeyValue(keyValue As Object) As String
            Return GetDisplayText(keyValue)
        End Function

        ''' <summary>The value of a field in the data source row at the given index.</summary>
        Public Function GetDataSourceValue(fieldName As String, rowIndex As Integer) As Object
            Return DataHelper.GetField(GetDataSourceRowByIndex(rowIndex), fieldName)
        End Function

        Public Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return NullText
            Dim row = GetDataSourceRowByKeyValue(editValue)
            If row Is Nothing Then
                If fDataSource Is Nothing Then Return Convert.ToString(editValue)
                Return NullText
            End If
            Dim v = DataHelper.GetField(row, EffectiveDisplayMember())
            Dim s = FormatWithDisplayFormat(v)
            If s IsNot Nothing Then Return s
            Return Convert.ToString(v)
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Private ReadOnly fColumns As New LookUpColumnInfoCollection()

        Public Event CustomDrawCell As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellEventHandler

        Public ReadOnly Property Columns As LookUpColumnInfoCollection
            Get
                Return fColumns
            End Get
        End Property

        Public Property AutoSearchColumnIndex As Integer
        Public Property ShowHeader As Boolean = True
        Public Property DropDownRows As Integer = 7

        ''' <summary>Makes one column per field of the data source.</summary>
        Public Sub PopulateColumns()
            fColumns.Clear()
            For Each n In DataHelper.GetFieldNames(DataSource)
                fColumns.Add(New LookUpColumnInfo(n))
            Next
        End Sub

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New LookUpEdit()
        End Function
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemPopupBase
        Private fDataSource As Object
        Private fDisplayMember As String = ""
        Private fValueMember As String = ""
        Private ReadOnly fItems As New CheckedListBoxItemCollection()
        Private fBoundItems As Boolean
        Private fSeparatorChar As Char = ","c

        Public Sub New()
            fItems.Changed = AddressOf NotifyChanged
        End Sub

        Public Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                fBoundItems = False
                NotifyChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return fDisplayMember
            End Get
            Set(value As String)
                fDisplayMember = If(value, "")
                fBoundItems = False
                NotifyChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return fValueMember
            End Get
            Set(value As String)
                fValueMember = If(value, "")
                fBoundItems = False
                NotifyChanged()
            End Set
        End Property

        Public Property SeparatorChar As Char
            Get
                Return fSeparatorChar
            End Get
            Set(value As Char)
                fSeparatorChar = value
            End Set
        End Property

        Public Property SortOrder As SortOrder
        Public Property SelectAllItemCaption As String = "(Select All)"
        Public Property DropDownRows As Integer = 7
        Public Property AllowMultiSelect As Boolean

        ''' <summary>The items typed in (Items) — for a bound editor GetItems gives the data source's items.</summary>
        Public ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                If fDataSource IsNot Nothing Then BuildBoundItems()
                Return fItems
            End Get
        End Property

        ''' <summary>All items of the editor: built from the data source when it is bound.</summary>
        Public Function GetItems() As CheckedListBoxItemCollection
            If fDataSource IsNot Nothing Then BuildBoundItems()
            Return fItems
        End Function

        Private Sub BuildBoundItems()
            If fBoundItems Then Return
            fBoundItems = True
            Dim rows = DataHelper.GetList(fDataSource)
            fItems.BeginUpdate()
            Try
                fItems.Clear()
                If rows IsNot Nothing Then
                    Dim dm = If(fDisplayMember <> "", fDisplayMember, fValueMember)
                    For Each r In rows
                        Dim v = DataHelper.GetField(r, fValueMember)
                        fItems.Add(New CheckedListBoxItem(v, Convert.ToString(DataHelper.GetField(r, dm))))
                    Next
                End If
            Finally
                fItems.EndUpdate()
            End Try
        End Sub

        ''' <summary>Rebuilds the items when the bound table changed.</summary>
        Friend Sub RefreshBoundItems()
            If fDataSource IsNot Nothing Then
                fBoundItems = False
                BuildBoundItems()
            End If
        End Sub

        ''' <summary>The checked values joined by the separator and a blank ("v1, v2"), as EditValue holds them.</summary>
        Public Function GetCheckedItems() As Object
            Return JoinValues(GetItems().GetCheckedValues())
        End Function

        Friend Function JoinValues(values As IEnumerable(Of Object)) As String
            Return String.Join(fSeparatorChar & " ", values.Select(Function(v) Convert.ToString(v)))
        End Function

        ''' <summary>Splits an edit value "v1, v2" into its parts.</summary>
        Friend Function SplitValue(editValue As Object) As List(Of String)
            Dim res As New List(Of String)
            If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return res
            For Each p In Convert.ToString(editValue).Split(fSeparatorChar)
                Dim t = p.Trim()
                If t <> "" Then res.Add(t)
            Next
            Return res
        End Function

        ''' <summary>Checks the items whose values are in the edit value.</summary>
        Friend Sub CheckByEditValue(editValue As Object)
            Dim parts = SplitValue(editValue)
            Dim items = GetItems()
            items.BeginUpdate()
            Try
                For Each it In items
                    Dim v = Convert.ToString(it.Value).Trim()
                    it.CheckState = If(parts.Contains(v), CheckState.Checked, CheckState.Unchecked)
                Next
            Finally
                items.EndUpdate()
            End Try
        End Sub

        Public Overrides Function GetDisplayText(editValue As Object) As String
            Dim parts = SplitValue(editValue)
            If parts.Count = 0 Then Return NullText
            Dim items = GetItems()
            If items.Count = 0 Then Return Convert.ToString(editValue)
            Dim texts As New List(Of String)
            For Each p In parts
                Dim found = items.FirstOrDefault(Function(it) Convert.ToString(it.Value).Trim() = p)
                texts.Add(If(found IsNot Nothing, found.ToString(), p))
            Next
            Return String.Join(fSeparatorChar & " ", texts)
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New CheckedComboBoxEdit()
        End Function
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Private fMin As Decimal
        Private fMax As Decimal

        Public Property MinValue As Decimal
            Get
                Return fMin
            End Get
            Set(value As Decimal)
                fMin = value
                NotifyChanged()
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return fMax
            End Get
            Set(value As Decimal)
                fMax = value
                NotifyChanged()
            End Set
        End Property

        Public Property Increment As Decimal = 1D
        Public Property ValueType As Object

        ''' <summary>Keeps a value within MinValue..MaxValue (no limits when both are 0).</summary>
        Friend Function Clamp(v As Decimal) As Decimal
            If fMin = 0D AndAlso fMax = 0D Then Return v
            If v < fMin Then Return fMin
            If fMax > fMin AndAlso v > fMax Then Return fMax
            Return v
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New SpinEdit()
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New TimeEdit()
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Private fCalendarTimeProperties As RepositoryItemTimeEdit

        Public ReadOnly Property CalendarTimeProperties As RepositoryItemTimeEdit
            Get
                If fCalendarTimeProperties Is Nothing Then fCalendarTimeProperties = New RepositoryItemTimeEdit()
                Return fCalendarTimeProperties
            End Get
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New DateEdit()
        End Function
    End Class

    Partial Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private fCaption As String = ""
        Private fValueChecked As Object = True
        Private fValueUnchecked As Object = False
        Private fValueGrayed As Object = Nothing
        Private fAllowGrayed As Boolean
        Private fCheckBoxOptions As CheckBoxOptions

        Public Property Caption As String
            Get
                Return fCaption
            End Get
            Set(value As String)
                fCaption = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property ValueChecked As Object
            Get
                Return fValueChecked
            End Get
            Set(value As Object)
                fValueChecked = value
                NotifyChanged()
            End Set
        End Property

        Public Property ValueUnchecked As Object
            Get
                Return fValueUnchecked
            End Get
            Set(value As Object)
                fValueUnchecked = value
                NotifyChanged()
            End Set
        End Property

        Public Property ValueGrayed As Object
            Get
                Return fValueGrayed
            End Get
            Set(value As Object)
                fValueGrayed = value
                NotifyChanged()
            End Set
        End Property

        Public Property AllowGrayed As Boolean
            Get
                Return fAllowGrayed
            End Get
            Set(value As Boolean)
                fAllowGrayed = value
                NotifyChanged()
            End Set
        End Property

        Public Property DisplayValueChecked As String
        Public Property DisplayValueUnchecked As String
        Public Property DisplayValueGrayed As String
        Public Property ContentAlignment As DevExpress.Utils.HorzAlignment
        Public Property GlyphAlignment As DevExpress.Utils.HorzAlignment

        Public ReadOnly Property CheckBoxOptions As CheckBoxOptions
            Get
                If fCheckBoxOptions Is Nothing Then fCheckBoxOptions = New CheckBoxOptions()
                Return fCheckBoxOptions
            End Get
        End Property

        ''' <summary>The check state that a value stands for (ValueChecked/ValueUnchecked/ValueGrayed).</summary>
        Friend Function GetCheckStateByValue(value As Object) As CheckState
            If DataHelper.KeysEqual(value, fValueChecked) Then Return CheckState.Checked
            If DataHelper.KeysEqual(value, fValueUnchecked) Then Return CheckState.Unchecked
            If fAllowGrayed AndAlso DataHelper.KeysEqual(value, fValueGrayed) Then Return CheckState.Indeterminate
            If TypeOf value Is Boolean Then Return If(CBool(value), CheckState.Checked, CheckState.Unchecked)
            If value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                Dim s = Convert.ToString(value).Trim()
                If String.Equals(s, "True", StringComparison.OrdinalIgnoreCase) OrElse s = "1" Then Return CheckState.Checked
            End If
            If fAllowGrayed Then Return CheckState.Indeterminate
            Return CheckState.Unchecked
        End Function

        ''' <summary>The value that stands for a check state.</summary>
        Friend Function GetValueByCheckState(state As CheckState) As Object
            Select Case state
                Case CheckState.Checked : Return fValueChecked
                Case CheckState.Indeterminate : Return fValueGrayed
                Case Else : Return fValueUnchecked
            End Select
        End Function

        Public Overrides Function GetDisplayText(editValue As Object) As String
            Select Case GetCheckStateByValue(editValue)
                Case CheckState.Checked : Return If(DisplayValueChecked, "Checked")
                Case CheckState.Indeterminate : Return If(DisplayValueGrayed, "")
                Case Else : Return If(DisplayValueUnchecked, "Unchecked")
            End Select
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New CheckEdit()
        End Function
    End Class

    Partial Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
        Public Property SvgColorChecked As Color
        Public Property SvgColorUnchecked As Color
        Public Property SvgColorGrayed As Color
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItemCheckEdit
        Public Property OnText As String = "On"
        Public Property OffText As String = "Off"
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Private ReadOnly fItems As New RadioGroupItemCollection()
        Private fColumns As Integer
        Private fItemsLayout As RadioGroupItemsLayout

        Public Sub New()
            fItems.Changed = AddressOf NotifyChanged
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
            Get
                Return fItems
            End Get
        End Property

        Public Property Columns As Integer
            Get
                Return fColumns
            End Get
            Set(value As Integer)
                fColumns = value
                NotifyChanged()
            End Set
        End Property

        Public Property ItemsLayout As RadioGroupItemsLayout
            Get
                Return fItemsLayout
            End Get
            Set(value As RadioGroupItemsLayout)
                fItemsLayout = value
                NotifyChanged()
            End Set
        End Property

        Public Property GlyphAlignment As DevExpress.Utils.HorzAlignment

        Public Overrides Function GetDisplayText(editValue As Object) As String
            Dim it = fItems.GetItemByValue(editValue)
            If it Is Nothing Then Return ""
            Return it.Description
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New RadioGroup()
        End Function
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private fSizeMode As PictureSizeMode
        Public Property SizeMode As PictureSizeMode
            Get
                Return fSizeMode
            End Get
            Set(value As PictureSizeMode)
                fSizeMode = value
                NotifyChanged()
            End Set
        End Property
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
        Public Property ShowZoomSubMenu As DevExpress.Utils.DefaultBoolean
        Public Property ShowEditMenuItem As DevExpress.Utils.DefaultBoolean
        Public Property ShowScrollBars As Boolean
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New PictureEdit()
        End Function
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Private fPopupControl As PopupContainerControl

        Public Property PopupControl As PopupContainerControl
            Get
                Return fPopupControl
            End Get
            Set(value As PopupContainerControl)
                fPopupControl = value
                NotifyChanged()
            End Set
        End Property


        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New PopupContainerEdit()
        End Function
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase
        Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
        ''' <summary>
        ''' This stub hands back a plain MemoEdit as its editor, unlike DevExpress, where
        ''' RepositoryItemMemoExEdit belongs to the MemoExEdit editor, which shows the memo text in
        ''' a drop-down window.
        ''' </summary>
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New MemoEdit()
        End Function
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
        Public Property [Step] As Integer = 10
        Public Property ShowTitle As Boolean
        Public Property PercentView As Boolean = True
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ProgressBarControl()
        End Function
    End Class

    Partial Public Class RepositoryItemTrackBar
        Inherits RepositoryItem
        Public Property Minimum As Integer
        Public Property Maximum As Integer = 10
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New TrackBarControl()
        End Function
    End Class

    Public Class RepositoryItemColorPickEdit
        Inherits RepositoryItemPopupBase
        Public Property AutomaticColor As Color = Color.Black
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ColorPickEdit()
        End Function
    End Class

    ''' <summary>
    ''' No CreateEditorInstance override here, so this stub creates the TextEdit it inherits, unlike
    ''' DevExpress, where RepositoryItemTokenEdit belongs to its own TokenEdit editor.
    ''' </summary>
    Public Class RepositoryItemTokenEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemSearchControl
        Inherits RepositoryItemButtonEdit
        Public Property Client As Object
        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New SearchControl()
        End Function
    End Class

    Public Class ClearButton
        Inherits EditorButton
        Public Sub New()
            MyBase.New(ButtonPredefines.Clear)
        End Sub
    End Class

    Public Class SearchButton
        Inherits EditorButton
        Public Sub New()
            MyBase.New(ButtonPredefines.Search)
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits DevExpress.Utils.ItemCollection(Of RepositoryItem)

        Default Public Overloads ReadOnly Property Item(name As String) As RepositoryItem
            Get
                Return Me.FirstOrDefault(Function(r) r.Name = name)
            End Get
        End Property
    End Class

End Namespace
