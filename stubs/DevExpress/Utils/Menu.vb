' Stand-in for the DevExpress WinForms suite (DevExpress.Utils.Menu: context-menu items), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.Utils.Menu

    Public Class DXMenuItemCollection
        Inherits System.Collections.CollectionBase

        Default Public ReadOnly Property Item(index As Integer) As DXMenuItem
            Get
                Return DirectCast(List(index), DXMenuItem)
            End Get
        End Property

        Public Function Add(item As DXMenuItem) As Integer
            Return List.Add(item)
        End Function

        Public Function Contains(item As DXMenuItem) As Boolean
            Return List.Contains(item)
        End Function
    End Class

    ''' <summary>A context-menu command: shown as a ToolStripMenuItem, Click raised on choice.</summary>
    Public Class DXMenuItem
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Public Sub New(caption As String, click As EventHandler)
            Me.New(caption)
            If click IsNot Nothing Then AddHandler Me.Click, click
        End Sub
        Public Sub New(caption As String, click As EventHandler, image As Image)
            Me.New(caption, click)
            Me.Image = image
        End Sub
        Public Sub New(caption As String, click As EventHandler, image As Image, svgImage As DevExpress.Utils.Svg.SvgImage)
            Me.New(caption, click, image)
            Me.SvgImage = svgImage
        End Sub

        Public Property Caption As String = ""
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property BeginGroup As Boolean
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public Property Shortcut As Shortcut

        Public Event Click As EventHandler

        ''' <summary>Raises Click as when the user chooses the item.</summary>
        Friend Overridable Sub GenerateClickEvent()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        ''' <summary>The WinForms menu entry for this item (built freshly for each popup).</summary>
        Friend Overridable Function CreateToolStripItem() As ToolStripItem
            ' SvgImage is stored but never shown in this stub, because the entry gets only Image,
            ' unlike DevExpress, which draws a menu item's SvgImage.
            Dim mi As New ToolStripMenuItem(Caption, Image) With {.Enabled = Enabled, .Tag = Me}
            If Shortcut <> Shortcut.None Then mi.ShortcutKeyDisplayString = New KeysConverter().ConvertToString(CType(Shortcut, Keys))
            AddHandler mi.Click, Sub() GenerateClickEvent()
            Return mi
        End Function

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    ''' <summary>A checkable context-menu item; toggles Checked and raises CheckedChanged on choice.</summary>
    Public Class DXMenuCheckItem
        Inherits DXMenuItem
        Private _checked As Boolean

        Public Sub New(caption As String, isChecked As Boolean)
            MyBase.New(caption)
            _checked = isChecked
        End Sub
        Public Sub New(caption As String, isChecked As Boolean, image As Image, checkedChanged As EventHandler)
            MyBase.New(caption, Nothing, image)
            _checked = isChecked
            If checkedChanged IsNot Nothing Then AddHandler Me.CheckedChanged, checkedChanged
        End Sub

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Event CheckedChanged As EventHandler

        Friend Overrides Sub GenerateClickEvent()
            Checked = Not Checked
            MyBase.GenerateClickEvent()
        End Sub

        Friend Overrides Function CreateToolStripItem() As ToolStripItem
            Dim mi = DirectCast(MyBase.CreateToolStripItem(), ToolStripMenuItem)
            mi.Checked = Checked
            Return mi
        End Function
    End Class

    ''' <summary>A menu item holding child items (shown as a submenu).</summary>
    Public Class DXSubMenuItem
        Inherits DXMenuItem
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            MyBase.New(caption)
        End Sub

        Public ReadOnly Property Items As New DXMenuItemCollection()
        Friend Sub FillToolStripItems(target As ToolStripItemCollection)
            Dim first = True
            For Each it As DXMenuItem In Items
                If it Is Nothing OrElse Not it.Visible Then Continue For
                If it.BeginGroup AndAlso Not first Then target.Add(New ToolStripSeparator())
                target.Add(it.CreateToolStripItem())
                first = False
            Next
        End Sub

        Friend Overrides Function CreateToolStripItem() As ToolStripItem
            Dim mi As New ToolStripMenuItem(Caption, Image) With {.Enabled = Enabled, .Tag = Me}
            FillToolStripItems(mi.DropDownItems)
            Return mi
        End Function

        ''' <summary>A context menu with these items (used by controls that show DX menus).</summary>
        Friend Function ToContextMenuStrip() As ContextMenuStrip
            Dim cms As New ContextMenuStrip()
            FillToolStripItems(cms.Items)
            AddHandler cms.Closed, Sub() cms.BeginInvoke(New MethodInvoker(AddressOf cms.Dispose))
            Return cms
        End Function
    End Class

    ''' <summary>A popup menu; the grid's menus derive from it.</summary>
    Public Class DXPopupMenu
        Inherits DXSubMenuItem
        Public Sub New()
        End Sub
        ''' <summary>Shows a DX menu as a real context menu at a point of a control (client coordinates).</summary>
        Friend Shared Sub ShowPopupAt(menu As DXSubMenuItem, ctl As Control, pt As Point)
            If menu Is Nothing OrElse ctl Is Nothing Then Return
            Dim cms = menu.ToContextMenuStrip()
            If cms.Items.Count = 0 Then cms.Dispose() : Return
            cms.Show(ctl, pt)
        End Sub
    End Class

    ''' <summary>A context-menu entry hosting an editor built from a repository item; EditValue follows the editor.</summary>
    Public Class DXEditMenuItem
        Inherits DXMenuItem
        Private _editValue As Object

        Public Sub New(caption As String, edit As Object, editValueChanged As EventHandler, image As Image)
            Me.New(caption, edit, editValueChanged, image, Nothing, 0, 0)
        End Sub
        Public Sub New(caption As String, edit As Object, editValueChanged As EventHandler, image As Image, svgImage As DevExpress.Utils.Svg.SvgImage, width As Integer, height As Integer)
            MyBase.New(caption, Nothing, image, svgImage)
            Me.Edit = edit : Me.Width = width : Me.Height = height
            If editValueChanged IsNot Nothing Then AddHandler Me.EditValueChanged, editValueChanged
        End Sub

        Public Property Edit As Object
        Public Property Width As Integer
        Public Property Height As Integer

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(_editValue, value) Then Return
                _editValue = value
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Event EditValueChanged As EventHandler

        Friend Overrides Function CreateToolStripItem() As ToolStripItem
            Dim ctl = DevExpress.Utils.EditorHosting.CreateEditor(Edit)
            ' Height is stored but never applied in this stub, because only Width sizes the
            ' editor, unlike DevExpress, which sizes the hosted editor by both values.
            If Width > 0 Then ctl.Width = Width
            DevExpress.Utils.EditorHosting.SetValue(ctl, _editValue)
            DevExpress.Utils.EditorHosting.OnValueChanged(ctl, Sub() EditValue = DevExpress.Utils.EditorHosting.GetValue(ctl))
            Return New ToolStripControlHost(ctl) With {.Enabled = Enabled, .Tag = Me, .AutoSize = False, .Width = Math.Max(ctl.Width, 100), .Height = ctl.Height}
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils
    ''' <summary>Plumbing: builds the editor control for a repository item and reads/writes its EditValue
    ''' (late-bound, so it works with whatever editors the editors part provides).</summary>
    Friend Module EditorHosting
        Friend Function CreateEditor(repositoryItem As Object) As Control
            Dim ctl As Control = Nothing
            If repositoryItem IsNot Nothing Then
                Dim m = repositoryItem.GetType().GetMethod("CreateEditor", Type.EmptyTypes)
                If m IsNot Nothing Then
                    Try
                        ctl = TryCast(m.Invoke(repositoryItem, Nothing), Control)
                    Catch ex As Exception
                        ctl = Nothing
                    End Try
                End If
            End If
            If ctl Is Nothing Then ctl = New TextBox()
            If ctl.Width < 60 Then ctl.Width = 120
            Return ctl
        End Function

        ' The most derived public EditValue property (a derived editor may shadow it).
        Private Function EditValueProperty(ctl As Control) As Reflection.PropertyInfo
            Dim t = ctl.GetType()
            While t IsNot Nothing
                Dim p = t.GetProperty("EditValue", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                If p IsNot Nothing Then Return p
                t = t.BaseType
            End While
            Return Nothing
        End Function

        Friend Function GetValue(ctl As Control) As Object
            Dim p = EditValueProperty(ctl)
            If p IsNot Nothing Then Return p.GetValue(ctl, Nothing)
            Return ctl.Text
        End Function

        Friend Sub SetValue(ctl As Control, value As Object)
            Dim p = EditValueProperty(ctl)
            If p IsNot Nothing Then
                If Not Object.Equals(p.GetValue(ctl, Nothing), value) Then p.SetValue(ctl, value, Nothing)
            ElseIf ctl.Text <> Convert.ToString(value) Then
                ctl.Text = Convert.ToString(value)
            End If
        End Sub

        Friend Sub OnValueChanged(ctl As Control, handler As Action)
            Dim ev = ctl.GetType().GetEvent("EditValueChanged")
            Dim h As EventHandler = Sub(s, e) handler()
            If ev IsNot Nothing AndAlso ev.EventHandlerType Is GetType(EventHandler) Then
                ev.AddEventHandler(ctl, h)
            Else
                AddHandler ctl.TextChanged, h
            End If
        End Sub
    End Module
End Namespace
