' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Controls: editor buttons, items, enums), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' This stub has only eight predefined kinds; DevExpress also defines others, such as OK, Plus
    ''' and Minus.
    ''' </summary>
    Public Enum ButtonPredefines
        Glyph
        Close
        Down
        Ellipsis
        Combo
        Delete
        Search
        Clear
    End Enum

    Public Enum PaintStyles
        [Default]
        Light
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum SearchMode
        OnlyInPopup
        AutoComplete
        AutoFilter
        AutoSuggest
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        HotFlat
    End Enum

    Public Enum CheckBoxStyle
        [Default]
        Custom
        SvgCheckBox1
        SvgCheckBox2
        SvgFlag1
        SvgImageBox
        SvgToggle1
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default]
        Buffered
    End Enum

    ''' <summary>
    ''' Stretch, StretchHorizontal and StretchVertical, which DevExpress offers, are absent from
    ''' this stub.
    ''' </summary>
    Public Enum PictureSizeMode
        Clip
        Zoom
        Squeeze
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    ''' <summary>A button on a ButtonEdit-like editor.</summary>
    Partial Public Class EditorButton
        Private fVisible As Boolean = True
        Private fEnabled As Boolean = True
        Private fCaption As String = ""

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String)
            Me.Kind = kind
            fCaption = If(caption, "")
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String
            Get
                Return fCaption
            End Get
            Set(value As String)
                fCaption = If(value, "")
                NotifyOwner()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return fVisible
            End Get
            Set(value As Boolean)
                fVisible = value
                NotifyOwner()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return fEnabled
            End Get
            Set(value As Boolean)
                fEnabled = value
                NotifyOwner()
            End Set
        End Property
        Public Property Width As Integer = -1
        Public Property IsLeft As Boolean
        Public Property Tag As Object
        Public Property ToolTip As String = ""
        Public Property Image As Image

        Friend Collection As EditorButtonCollection

        Private Sub NotifyOwner()
            If Collection IsNot Nothing Then Collection.NotifyChanged()
        End Sub

        ''' <summary>Text shown on the hosted WinForms button.</summary>
        Friend Function GlyphText() As String
            ' A non-empty Caption replaces the glyph whatever the Kind. Otherwise each kind
            ' becomes one text character on a plain WinForms button, where DevExpress draws skin
            ' images for predefined kinds. Combo and Down share one character, as do Close, Delete
            ' and Clear, and unlisted kinds such as Ellipsis fall to the ellipsis.
            If fCaption <> "" Then Return fCaption
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.Down : Return "▾"
                Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "✕"
                Case ButtonPredefines.Search : Return "⌕"
                Case ButtonPredefines.Glyph : Return "•"
                Case Else : Return "…"
            End Select
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits ChangeNotifyingCollection(Of EditorButton)

        Protected Overrides Sub Attach(item As EditorButton)
            item.Collection = Me
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class RadioGroupItem
        Private fValue As Object
        Private fDescription As String = ""
        Private fEnabled As Boolean = True
        Private fVisible As Boolean = True
        Friend Collection As RadioGroupItemCollection

        Public Sub New()
        End Sub

        Public Sub New(value As Object, description As String)
            fValue = value
            fDescription = If(description, "")
        End Sub

        Public Sub New(value As Object, description As String, enabled As Boolean)
            Me.New(value, description)
            fEnabled = enabled
        End Sub

        Public Sub New(value As Object, description As String, enabled As Boolean, tag As Object)
            Me.New(value, description, enabled)
            Me.Tag = tag
        End Sub

        Public Sub New(value As Object, description As String, enabled As Boolean, tag As Object, name As String)
            Me.New(value, description, enabled, tag)
            Me.Name = name
        End Sub

        Public Property Name As String

        Public Property Value As Object
            Get
                Return fValue
            End Get
            Set(v As Object)
                fValue = v
                Notify()
            End Set
        End Property

        Public Property Description As String
            Get
                Return fDescription
            End Get
            Set(v As String)
                fDescription = If(v, "")
                Notify()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return fEnabled
            End Get
            Set(v As Boolean)
                fEnabled = v
                Notify()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return fVisible
            End Get
            Set(v As Boolean)
                fVisible = v
                Notify()
            End Set
        End Property

        Public Property Tag As Object

        Private Sub Notify()
            If Collection IsNot Nothing Then Collection.NotifyChanged()
        End Sub

        Public Overrides Function ToString() As String
            Return fDescription
        End Function
    End Class

    ''' <summary>An editor's item list that tells its editor when it changes (once for a batch of changes).</summary>
    Public MustInherit Class ChangeNotifyingCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Friend Changed As Action
        Protected fUpdate As Integer

        Friend Sub NotifyChanged()
            If fUpdate = 0 AndAlso Changed IsNot Nothing Then Changed()
        End Sub

        Friend Sub BeginUpdate()
            fUpdate += 1
        End Sub

        Friend Sub EndUpdate()
            If fUpdate > 0 Then fUpdate -= 1
            NotifyChanged()
        End Sub

        Public Sub AddRange(items As T())
            fUpdate += 1
            Try
                For Each it In items
                    Add(it)
                Next
            Finally
                fUpdate -= 1
            End Try
            NotifyChanged()
        End Sub

        ''' <summary>Joins an item to this collection when it is put in.</summary>
        Protected Overridable Sub Attach(item As T)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Attach(item)
            NotifyChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            Attach(item)
            NotifyChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            NotifyChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            NotifyChanged()
        End Sub
    End Class

    Public Class RadioGroupItemCollection
        Inherits ChangeNotifyingCollection(Of RadioGroupItem)

        Friend Function GetItemIndexByValue(value As Object) As Integer
            For i = 0 To Count - 1
                If ValuesMatch(Me(i).Value, value) Then Return i
            Next
            Return -1
        End Function

        Friend Function GetItemByValue(value As Object) As RadioGroupItem
            Dim i = GetItemIndexByValue(value)
            If i < 0 Then Return Nothing
            Return Me(i)
        End Function

        Friend Shared Function ValuesMatch(a As Object, b As Object) As Boolean
            Return DevExpress.XtraEditors.Repository.DataHelper.KeysEqual(a, b)
        End Function

        Protected Overrides Sub Attach(item As RadioGroupItem)
            item.Collection = Me
        End Sub
    End Class

    ''' <summary>The items of a ComboBoxEdit (any objects; their ToString is shown).</summary>
    Public Class ComboBoxItemCollection
        Inherits ChangeNotifyingCollection(Of Object)
    End Class

    ''' <summary>An item of a checked list (CheckedComboBoxEdit, CheckedListBoxControl).</summary>
    Public Class CheckedListBoxItem
        Private fCheckState As CheckState
        Friend Collection As CheckedListBoxItemCollection

        Public Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String

        Public Property CheckState As CheckState
            Get
                Return fCheckState
            End Get
            Set(v As CheckState)
                fCheckState = v
            End Set
        End Property

        Public Overrides Function ToString() As String
            If Not String.IsNullOrEmpty(Description) Then Return Description
            Return Convert.ToString(Value)
        End Function
    End Class

    Public Class CheckedListBoxItemCollection
        Inherits ChangeNotifyingCollection(Of CheckedListBoxItem)

        Public Overloads Sub AddRange(values As Object())
            fUpdate += 1
            Try
                For Each v In values
                    Dim it = TryCast(v, CheckedListBoxItem)
                    Add(If(it, New CheckedListBoxItem(v)))
                Next
            Finally
                fUpdate -= 1
            End Try
            NotifyChanged()
        End Sub

        Public Overloads Sub Add(value As Object)
            Add(New CheckedListBoxItem(value))
        End Sub

        Default Public Overloads ReadOnly Property Item(itemValue As Object) As CheckedListBoxItem
            Get
                If TypeOf itemValue Is Integer Then Return MyBase.Item(CInt(itemValue))
                For Each it In Me
                    If DevExpress.XtraEditors.Repository.DataHelper.KeysEqual(it.Value, itemValue) Then Return it
                Next
                Return Nothing
            End Get
        End Property

        Friend Function GetCheckedValues() As List(Of Object)
            Return (From it In Me Where it.CheckState = CheckState.Checked Select it.Value).ToList()
        End Function

        Protected Overrides Sub Attach(item As CheckedListBoxItem)
            item.Collection = Me
        End Sub
    End Class

    ''' <summary>A column shown in a LookUpEdit's dropdown.</summary>
    Public Class LookUpColumnInfo
        Public Sub New(fieldName As String)
            Me.FieldName = fieldName
            Me.Caption = fieldName
        End Sub
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer = 20
        Public Property Visible As Boolean = True
        Public Property SortOrder As Object
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits System.Collections.ObjectModel.Collection(Of LookUpColumnInfo)

        Default Public Overloads ReadOnly Property Item(fieldName As String) As LookUpColumnInfo
            Get
                For Each c In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

    End Class

    Public Class BaseContainerValidateEditorEventArgs
        Inherits EventArgs
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Public Delegate Sub BaseContainerValidateEditorEventHandler(sender As Object, e As BaseContainerValidateEditorEventArgs)

End Namespace
