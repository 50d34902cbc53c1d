' Stand-in for the DevExpress WinForms suite (DevExpress.XtraLayout: LayoutControl and its layout items), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default]
        Custom
    End Enum

    Public Class OptionsItemText
        Public Property TextToControlDistance As Integer = 5
    End Class

    ''' <summary>Base of all layout items (settings; a LayoutControl arranges its items top to bottom).</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Text As String = ""
        Public Property CustomizationFormText As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property TextVisible As Boolean = True
        Public Property TextLocation As Locations
        Public Property TextSize As Size
        Public Property Id As Integer
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject()
        Public Property Parent As LayoutControlGroup

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutItemCollection
        Inherits DevExpress.Utils.ItemCollection(Of BaseLayoutItem)
        Private ReadOnly fOwner As LayoutControlGroup
        Friend Sub New(owner As LayoutControlGroup)
            fOwner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Parent = fOwner
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Public Property Control As Control
    End Class

    Public Class SimpleLabelItem
        Inherits BaseLayoutItem
    End Class

    Public Class SplitterItem
        Inherits BaseLayoutItem
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Private ReadOnly fItems As LayoutItemCollection

        Public Sub New()
            fItems = New LayoutItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As LayoutItemCollection
            Get
                Return fItems
            End Get
        End Property

        Public Property GroupBordersVisible As Boolean = True
        Public Property HeaderButtonsLocation As GroupElementLocation
        Public ReadOnly Property AppearanceGroup As New AppearanceObject()
        Public ReadOnly Property OptionsItemText As New OptionsItemText()

        Public Function AddItem(text As String, control As Control) As LayoutControlItem
            Dim it As New LayoutControlItem() With {.Text = If(text, ""), .Control = control, .TextVisible = Not String.IsNullOrEmpty(text)}
            fItems.Add(it)
            Return it
        End Function
    End Class

    Public Class TabbedControlGroup
        Inherits BaseLayoutItem
        Private ReadOnly fPages As New LayoutItemCollection(Nothing)
        Public ReadOnly Property TabPages As LayoutItemCollection
            Get
                Return fPages
            End Get
        End Property
        Public Property SelectedTabPage As LayoutControlGroup
    End Class

    ''' <summary>Arranges its items top to bottom: each item's caption (when it has one) on the left, its control filling the rest.</summary>
    Public Class LayoutControl
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private ReadOnly fRoot As New LayoutControlGroup() With {.Name = "Root", .GroupBordersVisible = False}
        Private ReadOnly fLabels As New Dictionary(Of LayoutControlItem, Label)
        Private fInit As Integer

        Public Sub New()
            AutoScroll = True
        End Sub

        Public ReadOnly Property Root As LayoutControlGroup
            Get
                Return fRoot
            End Get
        End Property

        ''' <summary>Adds a control with a caption (no caption when text is empty).</summary>
        Public Function AddItem(text As String, control As Control) As LayoutControlItem
            Dim it = fRoot.AddItem(text, control)
            If control IsNot Nothing Then
                If it.TextVisible Then
                    Dim lb As New Label() With {.Text = text, .AutoSize = True}
                    fLabels(it) = lb
                    Controls.Add(lb)
                End If
                Controls.Add(control)
            End If
            PerformLayout()
            Return it
        End Function

        Private Shared Function PreferredHeight(c As Control, width As Integer) As Integer
            If TypeOf c Is DevExpress.XtraEditors.RadioGroup Then
                Dim rg = CType(c, DevExpress.XtraEditors.RadioGroup)
                Dim n = Math.Max(1, rg.Properties.Items.Count)
                Dim cols = Math.Max(1, rg.Properties.Columns)
                Return CInt(Math.Ceiling(n / cols)) * 24 + 4
            End If
            If TypeOf c Is DevExpress.XtraEditors.MemoEdit Then Return c.Height
            If TypeOf c Is DevExpress.XtraEditors.BaseEdit Then Return 22
            If TypeOf c Is Label Then
                Dim lb = CType(c, Label)
                If lb.AutoSize Then Return lb.PreferredHeight
                Return c.Height
            End If
            Return c.Height
        End Function

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If fInit > 0 Then Return
            Dim pad = 6
            Dim y = pad + AutoScrollPosition.Y
            Dim captionW = 0
            For Each kv In fLabels
                captionW = Math.Max(captionW, kv.Value.PreferredWidth)
            Next
            Dim innerW = Math.Max(20, ClientSize.Width - 2 * pad)
            ' Only LayoutControlItems held directly by Root are placed, top to bottom, each with a
            ' fixed preferred height; nested groups, tabbed groups and every item's Location,
            ' Size, MinSize, MaxSize and TextLocation are ignored, whereas the library lays out
            ' the whole item tree from those settings.
            For Each bi In fRoot.Items
                Dim it = TryCast(bi, LayoutControlItem)
                If it Is Nothing OrElse it.Control Is Nothing Then Continue For
                Dim c = it.Control
                Dim x = pad
                Dim lb As Label = Nothing
                ' Only items made through AddItem get a caption label, so an item put into
                ' Root.Items directly shows no Text, whereas the library draws each item's visible
                ' text.
                If fLabels.TryGetValue(it, lb) Then
                    x = pad + captionW + fRoot.OptionsItemText.TextToControlDistance
                End If
                Dim w = Math.Max(20, innerW - (x - pad))
                c.Dock = DockStyle.None
                c.Width = w
                Dim h = PreferredHeight(c, w)
                c.SetBounds(x, y, w, h)
                If lb IsNot Nothing Then lb.Location = New Point(pad, y + 3)
                y += c.Height + pad
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            fInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If fInit > 0 Then fInit -= 1
            PerformLayout()
        End Sub
    End Class

End Namespace
