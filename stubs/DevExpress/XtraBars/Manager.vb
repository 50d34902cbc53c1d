' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars: bar manager, bars and dock controls), written from this program's calls.
' A BarManager's bars are real WinForms strips: the main-menu bar is a MenuStrip, the others ToolStrips, placed in the
' form's BarDockControl of their DockStyle.
Imports System.ComponentModel

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A collection of a manager, ribbon, page, sub item or gallery: AddRange skips Nothing and entries already
    ''' in; tie joins an entry to the owner when it is put in and parts it when it is taken out; changed tells the owner
    ''' of every change.</summary>
    Public MustInherit Class OwnedCollection(Of T As Class)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly _tie As Action(Of T, Boolean)
        Private ReadOnly _changed As Action
        Friend Sub New(tie As Action(Of T, Boolean), Optional changed As Action = Nothing)
            _tie = tie : _changed = changed
        End Sub
        Public Sub AddRange(items As T())
            For Each it In items
                If it IsNot Nothing AndAlso Not Contains(it) Then Add(it)
            Next
        End Sub
        Private Sub Tie(item As T, owned As Boolean)
            If item IsNot Nothing Then _tie?.Invoke(item, owned)
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Tie(item, True)
            _changed?.Invoke()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Tie(Me(index), False)
            MyBase.RemoveItem(index)
            _changed?.Invoke()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each it In Me
                Tie(it, False)
            Next
            MyBase.ClearItems()
            _changed?.Invoke()
        End Sub
    End Class

    ''' <summary>The items of a manager (setting each item's Manager).</summary>
    Public Class BarManagerItems
        Inherits OwnedCollection(Of BarItem)
        Friend Sub New(manager As BarManager)
            MyBase.New(Sub(it, owned) it.Manager = If(owned, manager, Nothing))
        End Sub
    End Class

    Public Class Bars
        Inherits OwnedCollection(Of Bar)
        Friend Sub New(manager As BarManager)
            MyBase.New(Sub(b, owned) b.Manager = If(owned, manager, Nothing), AddressOf manager.Invalidate)
        End Sub
        Public Overloads ReadOnly Property Item(name As String) As Bar
            Get
                Return Me.FirstOrDefault(Function(b) b.BarName = name)
            End Get
        End Property
    End Class

    ''' <summary>Owns bars and items of a form (without a ribbon) and shows the bars in its dock controls.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _initializing As Boolean
        Private _built As Boolean
        Private _activeEditLink As BarEditItemLink
        Friend Shared LastActiveEditLink As BarEditItemLink

        Private Shared _shortcuts As ShortcutFilter

        Public Sub New()
            Items = New BarManagerItems(Me)
            Bars = New Bars(Me)
            If _shortcuts Is Nothing Then _shortcuts = New ShortcutFilter() : Application.AddMessageFilter(_shortcuts)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As BarManagerItems
        Public ReadOnly Property Bars As Bars
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property Form As Control
        Public Property MainMenu As Bar
        ''' <summary>
        ''' StatusBar is only stored in this stub, and the bar it names is shown as the same
        ''' ToolStrip as any other bar, whereas DevExpress gives the status bar its own appearance.
        ''' </summary>
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property AllowQuickCustomization As Boolean = True

        Public Event ItemClick As ItemClickEventHandler

        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ''' <summary>The edit-item link whose editor was used last (focused or changed).</summary>
        Public ReadOnly Property ActiveEditItemLink As BarEditItemLink
            Get
                Dim l = LastActiveEditLink
                If l IsNot Nothing AndAlso (l.Item.Manager Is Me OrElse l.Item.Manager Is Nothing) Then Return l
                Return If(_activeEditLink, l)
            End Get
        End Property

        ''' <summary>Closes any open drop-down menus.</summary>
        Public Overridable Sub CloseMenus()
            For Each dc In DockControls
                For Each ts In dc.Controls.OfType(Of ToolStrip)()
                    CloseDropDowns(ts)
                Next
            Next
        End Sub

        Friend Shared Sub CloseDropDowns(ts As ToolStrip)
            For Each it In ts.Items.OfType(Of ToolStripDropDownItem)()
                If it.HasDropDownItems AndAlso it.DropDown.Visible Then it.HideDropDown()
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        ''' <summary>True between BeginInit and EndInit (the designer code); edit items raise no EditValueChanged then.</summary>
        Friend Overridable ReadOnly Property IsLoading As Boolean
            Get
                Return _initializing
            End Get
        End Property

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Build()
        End Sub

        Friend Sub Invalidate()
            If _built AndAlso Not _initializing Then Build()
        End Sub

        Friend Sub EnsureBuilt()
            If Not _built AndAlso Not _initializing Then Build()
        End Sub

        ''' <summary>Puts each bar's strip into the dock control of its side.</summary>
        Friend Sub Build()
            _built = True
            For Each dc In DockControls
                Dim side = dc.BarSide
                Dim bars = Me.Bars.Where(Function(b) b.DockStyle = side AndAlso b.Visible AndAlso b.ItemLinks.Count > 0).ToList()
                Dim dockTo = If(side = BarDockStyle.Bottom, DockStyle.Bottom, If(side = BarDockStyle.Left, DockStyle.Left, If(side = BarDockStyle.Right, DockStyle.Right, DockStyle.Top)))
                dc.SuspendLayout()
                For Each old In dc.Controls.Cast(Of Control)().ToList()
                    dc.Controls.Remove(old)
                Next
                ' Docked controls lay out from the last added, so the first row is added last.
                For Each row In bars.GroupBy(Function(b) b.DockRow).OrderByDescending(Function(g) g.Key)
                    Dim inRow = row.OrderBy(Function(x) x.DockCol).ToList()
                    If inRow.Count = 1 OrElse side = BarDockStyle.Left OrElse side = BarDockStyle.Right Then
                        For Each b In Enumerable.Reverse(inRow)
                            Dim ts = b.GetStrip()
                            ts.Dock = dockTo
                            dc.Controls.Add(ts)
                        Next
                    Else
                        ' Several bars side by side in one row.
                        Dim rowPanel As New FlowLayoutPanel() With {.Dock = dockTo, .AutoSize = True, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
                        For Each b In inRow
                            Dim ts = b.GetStrip()
                            ts.Dock = DockStyle.None
                            ts.AutoSize = True
                            ts.Margin = Padding.Empty
                            rowPanel.Controls.Add(ts)
                        Next
                        dc.Controls.Add(rowPanel)
                    End If
                Next
                dc.ResumeLayout(True)
                dc.FitToBars()
            Next
        End Sub
    End Class

    ''' <summary>A tool bar (or the main menu) of a BarManager.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class Bar
        Inherits Component

        Private _strip As ToolStrip
        Private _visible As Boolean = True

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf OnLinksChanged) With {.InMenu = Function() IsMainMenu}
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub
        Public Sub New(manager As BarManager, name As String)
            Me.New()
            BarName = name : Text = name
            If manager IsNot Nothing Then manager.Bars.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockRow As Integer
        Public Property DockCol As Integer
        ''' <summary>
        ''' Offset is kept but never read, because Build orders a row only by DockCol; in
        ''' DevExpress, Offset sets the bar's position within its dock row.
        ''' </summary>
        Public Property Offset As Integer
        Public ReadOnly Property OptionsBar As New BarOptions()
        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _strip IsNot Nothing Then _strip.Visible = value
            End Set
        End Property

        Private ReadOnly Property IsMainMenu As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.MainMenu Is Me
            End Get
        End Property

        ''' <summary>The WinForms strip showing this bar (a MenuStrip for the main menu).</summary>
        Friend Function GetStrip() As ToolStrip
            If _strip Is Nothing Then
                If IsMainMenu Then
                    _strip = New MenuStrip()
                Else
                    ' Every bar other than the main menu becomes a plain ToolStrip with its grip
                    ' hidden. So in this stub a bar cannot be dragged, floated or redocked by the
                    ' user, and OptionsBar.DrawDragBorder and CanDockStyle have no effect. In
                    ' DevExpress, bars draw a drag handle by default and can float or move to any
                    ' side that CanDockStyle allows.
                    _strip = New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden}
                End If
                _strip.Text = Text
                _strip.Name = BarName
                _strip.Tag = Me
                _strip.ShowItemToolTips = True
                If OptionsBar.MultiLine Then _strip.LayoutStyle = ToolStripLayoutStyle.Flow
                ItemLinks.FillToolStrip(_strip.Items, IsMainMenu)
            End If
            Return _strip
        End Function

        Private Sub OnLinksChanged()
            If _strip IsNot Nothing Then
                _strip.Items.Clear()
                ItemLinks.FillToolStrip(_strip.Items, IsMainMenu)
            End If
            If Manager IsNot Nothing Then Manager.Invalidate()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _strip IsNot Nothing Then _strip.Dispose() : _strip = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The strip area along one side of the form where a BarManager docks its bars.</summary>
    Public Class BarDockControl
        Inherits Panel

        Private _manager As BarManager

        Public Sub New()
            TabStop = False
        End Sub

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                If _manager Is value Then Return
                If _manager IsNot Nothing Then _manager.DockControls.Remove(Me)
                _manager = value
                If _manager IsNot Nothing AndAlso Not _manager.DockControls.Contains(Me) Then _manager.DockControls.Add(Me)
            End Set
        End Property

        Friend ReadOnly Property BarSide As BarDockStyle
            Get
                Select Case Dock
                    Case DockStyle.Bottom : Return BarDockStyle.Bottom
                    Case DockStyle.Left : Return BarDockStyle.Left
                    Case DockStyle.Right : Return BarDockStyle.Right
                    Case Else : Return BarDockStyle.Top
                End Select
            End Get
        End Property

        ''' <summary>Sizes the dock area to its bars.</summary>
        Friend Sub FitToBars()
            Dim parts = Controls.Cast(Of Control)().ToList()
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then
                Width = parts.Sum(Function(c) c.PreferredSize.Width)
            Else
                Height = parts.Sum(Function(c) c.PreferredSize.Height)
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _manager IsNot Nothing Then _manager.EnsureBuilt()
            FitToBars()
        End Sub
    End Class

    ''' <summary>Item shortcuts (one message filter for the application, added with the first manager): a key pressed in
    ''' a form raises ItemClick of the enabled, visible item of that form's ribbon or bars whose ItemShortcut it is, and
    ''' goes no further.</summary>
    Friend Class ShortcutFilter
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False ' WM_KEYDOWN, WM_SYSKEYDOWN
            Dim c = Control.FromChildHandle(m.HWnd)
            Dim f = If(c Is Nothing, Nothing, c.FindForm())
            If f Is Nothing Then Return False
            Dim key = CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys
            Dim hit = ItemsOf(f).FirstOrDefault(Function(it) it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = key AndAlso it.Enabled AndAlso
                                                    (it.Visibility = BarItemVisibility.Always OrElse it.Visibility = BarItemVisibility.OnlyInRuntime))
            If hit Is Nothing Then Return False
            hit.PerformClick()
            Return True
        End Function

        ''' <summary>The items of the ribbons and bar managers inside a control.</summary>
        Private Shared Function ItemsOf(c As Control) As IEnumerable(Of BarItem)
            Dim own As IEnumerable(Of BarItem) = Enumerable.Empty(Of BarItem)()
            If TypeOf c Is Ribbon.RibbonControl Then own = DirectCast(c, Ribbon.RibbonControl).Items
            If TypeOf c Is BarDockControl AndAlso DirectCast(c, BarDockControl).Manager IsNot Nothing Then own = DirectCast(c, BarDockControl).Manager.Items
            Return own.Concat(c.Controls.Cast(Of Control)().SelectMany(AddressOf ItemsOf))
        End Function
    End Class

    ''' <summary>Form helper component (nothing to do here).</summary>
    Public Class FormAssistant
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property ParentControl As Control
    End Class

End Namespace
