' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars.Ribbon: ribbon, pages, groups, status bar, ribbon form), written from this program's calls.
' The ribbon is a real WinForms control docked at the top: a tab strip (quick-access items, then one button per visible
' page) above the selected page's groups; each group is a framed ToolStrip of its item links with its caption below.
' Every ToolStripItem's Tag is its BarItemLink, so tests can find an item (by Name or Text) and PerformClick it.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon

    <Flags>
    Public Enum RibbonItemStyles
        [Default] = 0
        Large = 1
        SmallWithText = 2
        SmallWithoutText = 4
        All = 7
    End Enum

    Public Enum RibbonPageGroupItemsLayout
        [Default]
        OneRow
        TwoRows
        ThreeRows
        Flow
    End Enum

    Public Enum RibbonPageGroupState
        [Auto]
        Expanded
        Collapsed
    End Enum

    Public Enum ReduceOperationBehavior
        [Default]
        [Single]
        UntilAvailable
    End Enum

    Public Enum ReduceOperationType
        LargeButtons
        SmallButtonsWithText
        ButtonGroups
        Gallery
        CollapseGroup
        CollapseItem
    End Enum

    Public Class ReduceOperation
        Public Property Behavior As ReduceOperationBehavior
        Public Property GroupName As String
        Public Property Group As RibbonPageGroup
        Public Property ItemLinkIndex As Integer
        Public Property ItemLinksCount As Integer
        Public Property Operation As ReduceOperationType
    End Class

    Public Class RibbonImageOptions
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property ImagePadding As Padding
    End Class

    ''' <summary>A group of item links on a ribbon page.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class RibbonPageGroup
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Friend Page As RibbonPage
        Friend View As RibbonGroupView

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf RequestRelayout) With {.Shown = Function() _visible, .Enabled = Function() _enabled}
        End Sub
        Public Sub New(text As String)
            Me.New()
            _text = text
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property ItemsLayout As RibbonPageGroupItemsLayout
        ''' <summary>
        ''' State and AllowTextClipping are stored only, and a group never collapses to one
        ''' drop-down button in this stub, unlike DevExpress, where a collapsed group shows that
        ''' way.
        ''' </summary>
        Public Property State As RibbonPageGroupState
        Public Property AllowTextClipping As Boolean = True
        Public Property CaptionButtonVisible As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property ImageOptions As New RibbonImageOptions()

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If View IsNot Nothing Then View.UpdateCaption()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                ItemLinks.UpdateAll()
                RequestRelayout()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                ItemLinks.UpdateAll()
            End Set
        End Property

        Public ReadOnly Property Ribbon As RibbonControl
            Get
                Return If(Page Is Nothing, Nothing, Page.Ribbon)
            End Get
        End Property

        Private Sub RequestRelayout()
            If View IsNot Nothing Then View.Invalidated = True
            Dim r = Ribbon
            If r IsNot Nothing Then r.RequestRelayout()
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits OwnedCollection(Of RibbonPageGroup)
        Friend Sub New(page As RibbonPage)
            MyBase.New(Sub(g, owned) g.Page = If(owned, page, Nothing), AddressOf page.OnGroupsChanged)
        End Sub
    End Class

    ''' <summary>A ribbon tab holding groups.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class RibbonPage
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Friend Ribbon As RibbonControl

        Public Sub New()
            Groups = New RibbonPageGroupCollection(Me)
        End Sub
        Public Sub New(text As String)
            Me.New()
            _text = text
        End Sub

        Public ReadOnly Property Groups As RibbonPageGroupCollection
        ''' <summary>
        ''' These are kept but never applied. A narrow ribbon scrolls its group area in this stub
        ''' instead of shrinking groups, unlike DevExpress, which uses reduce operations to make
        ''' groups smaller as the ribbon narrows.
        ''' </summary>
        Public ReadOnly Property ReduceOperations As New List(Of ReduceOperation)
        Public Property Name As String = ""
        Public Property Tag As Object
        Public ReadOnly Property ImageOptions As New RibbonImageOptions()

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Ribbon IsNot Nothing Then Ribbon.UpdateTabs()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Ribbon IsNot Nothing Then Ribbon.UpdateTabs()
            End Set
        End Property

        Friend Sub OnGroupsChanged()
            If Ribbon IsNot Nothing Then Ribbon.RequestRelayout()
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Public Class RibbonPageCollection
        Inherits OwnedCollection(Of RibbonPage)
        Friend Sub New(ribbon As RibbonControl)
            MyBase.New(Sub(p, owned) p.Ribbon = If(owned, ribbon, Nothing), AddressOf ribbon.OnPagesChanged)
        End Sub
        Public Overloads ReadOnly Property Item(text As String) As RibbonPage
            Get
                Return Me.FirstOrDefault(Function(p) p.Text = text)
            End Get
        End Property
    End Class

    ''' <summary>The items of a ribbon (each gets the ribbon's manager).</summary>
    Public Class RibbonBarItems
        Inherits OwnedCollection(Of BarItem)
        Friend Sub New(ribbon As RibbonControl)
            MyBase.New(Sub(it, owned) it.Manager = If(owned, ribbon.Manager, Nothing))
        End Sub
    End Class

    ''' <summary>The manager behind a ribbon (menus and the active editor).</summary>
    Public Class RibbonBarManager
        Inherits BarManager
        Private ReadOnly _ribbon As RibbonControl
        Friend Sub New(ribbon As RibbonControl)
            _ribbon = ribbon
        End Sub
        Public ReadOnly Property Ribbon As RibbonControl
            Get
                Return _ribbon
            End Get
        End Property
        Friend Overrides ReadOnly Property IsLoading As Boolean
            Get
                Return _ribbon.IsLoading
            End Get
        End Property
        Public Overrides Sub CloseMenus()
            MyBase.CloseMenus()
            _ribbon.CloseMenus()
        End Sub
    End Class

    ''' <summary>The ribbon: a tab strip of pages and quick-access items over the selected page's groups.</summary>
    Partial Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _tabs As ToolStrip
        Private ReadOnly _groupArea As FlowLayoutPanel
        Private _selectedPage As RibbonPage
        Private _initializing As Boolean
        Private _built As Boolean
        Private _relayoutPending As Boolean
        Private _minimized As Boolean
        Private _expandedHeight As Integer

        Public Sub New()
            Manager = New RibbonBarManager(Me)
            Pages = New RibbonPageCollection(Me)
            Items = New RibbonBarItems(Me)
            QuickToolbarItemLinks = New BarItemLinkCollection(AddressOf RequestRelayout)
            ' ExpandCollapseItem is never placed on the tab strip, so the ribbon has no minimize
            ' button of its own in this stub, unlike DevExpress, which shows one at the right of
            ' the page headers.
            ExpandCollapseItem = New BarButtonItem() With {.Name = "ExpandCollapseItem", .Caption = "Minimize the Ribbon"}
            AddHandler ExpandCollapseItem.ItemClick, Sub() Minimized = Not Minimized
            SearchEditItem = New BarEditItem() With {.Name = "SearchEditItem"}

            _tabs = New ToolStrip() With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .ShowItemToolTips = True, .Name = "RibbonTabs", .CanOverflow = True}
            _groupArea = New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .WrapContents = True, .Name = "RibbonGroups", .Padding = New Padding(2)}
            Controls.Add(_groupArea)
            Controls.Add(_tabs)
            AddHandler _tabs.MouseUp, AddressOf OnRightClick
            AddHandler _groupArea.MouseUp, AddressOf OnRightClick
            Dock = DockStyle.Top
            Height = 150
            _expandedHeight = 150
            TabStop = False
        End Sub

        Public ReadOnly Property Manager As RibbonBarManager
        Public ReadOnly Property Pages As RibbonPageCollection
        Public ReadOnly Property Items As RibbonBarItems
        Public ReadOnly Property QuickToolbarItemLinks As BarItemLinkCollection
        Public ReadOnly Property ExpandCollapseItem As BarButtonItem
        Public ReadOnly Property SearchEditItem As BarEditItem
        Public ReadOnly Property MiniToolbars As New List(Of RibbonMiniToolbar)
        Public ReadOnly Property PageCategories As New RibbonPageCategoryCollection()
        Public ReadOnly Property EmptyAreaImageOptions As New RibbonImageOptions()
        Public Property MaxItemId As Integer
        Public Property StatusBar As RibbonStatusBar
        Public Property OptionsMenuMinWidth As Integer
        ''' <summary>
        ''' ShowToolbarCustomizeItem, ToolTipController, StatusBar and MaxItemId are stored only. No
        ''' customize drop-down appears beside the quick-access items in this stub, unlike
        ''' DevExpress, which shows one when ShowToolbarCustomizeItem is True.
        ''' </summary>
        Public Property ShowToolbarCustomizeItem As Boolean = True
        Public Property ToolTipController As ToolTipController

        ''' <summary>Raised by a right-click on the ribbon, before its customization menu shows (see OnRightClick).</summary>
        Public Event ShowCustomizationMenu As RibbonCustomizationMenuEventHandler
        Public Event MinimizedChanged As EventHandler

        Friend Property SelectedPage As RibbonPage
            Get
                Return _selectedPage
            End Get
            Set(value As RibbonPage)
                If _selectedPage Is value Then Return
                _selectedPage = value
                UpdateTabs()
                RebuildGroups()
            End Set
        End Property

        ''' <summary>Minimized shows only the tab strip.</summary>
        Public Property Minimized As Boolean
            Get
                Return _minimized
            End Get
            Set(value As Boolean)
                If _minimized = value Then Return
                _minimized = value
                If value Then
                    _expandedHeight = Height
                    ' While the ribbon is minimized, clicking a tab only selects the page and its
                    ' groups stay hidden in this stub, unlike DevExpress, where clicking a page
                    ' header of a minimized ribbon drops that page down.
                    _groupArea.Visible = False
                    Height = _tabs.PreferredSize.Height + 2
                Else
                    _groupArea.Visible = True
                    Height = _expandedHeight
                End If
                RaiseEvent MinimizedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>A right-click on the ribbon (tabs, groups, items): its customization menu holds "add to the quick-access
        ''' toolbar" for an item and "minimize the ribbon"; ShowCustomizationMenu may change or cancel it before it shows.</summary>
        Friend Shared Sub OnRightClick(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then Return
            Dim c = DirectCast(sender, Control), r = c.Parent
            Do Until r Is Nothing OrElse TypeOf r Is RibbonControl
                r = r.Parent
            Loop
            If r IsNot Nothing Then DirectCast(r, RibbonControl).ShowMenu(c, e.Location)
        End Sub

        Private Sub ShowMenu(c As Control, pt As Point)
            Dim tsi = If(TypeOf c Is ToolStrip, DirectCast(c, ToolStrip).GetItemAt(pt), Nothing)
            Dim hit As New RibbonHitInfo With {.HitTest = ViewInfo.RibbonHitTest.GroupCaption, .Item = TryCast(tsi?.Tag, BarItemLink), .Page = If(TryCast(tsi?.Tag, RibbonPage), _selectedPage)}
            If c Is _tabs Then
                hit.HitTest = If(hit.Item IsNot Nothing, ViewInfo.RibbonHitTest.ToolbarItem, ViewInfo.RibbonHitTest.PageHeader)
            ElseIf c Is _groupArea Then
                hit.HitTest = ViewInfo.RibbonHitTest.ItemsPanel
            ElseIf hit.Item IsNot Nothing Then
                hit.HitTest = ViewInfo.RibbonHitTest.Item
            End If
            Dim menu As New PopupMenu() With {.Ribbon = Me}
            If hit.HitTest = ViewInfo.RibbonHitTest.Item Then
                Dim add As New BarButtonItem() With {.Caption = Localization.BarLocalizer.Active.GetLocalizedString(Localization.BarString.AddToQuickAccessToolbarMenuItem)}
                Dim item = hit.Item.Item
                AddHandler add.ItemClick, Sub() QuickToolbarItemLinks.Add(item)
                menu.AddItem(add)
            End If
            ' The menu holds at most two entries here, unlike DevExpress's own ribbon menu, which
            ' also offers entries such as showing the quick-access toolbar below the ribbon and
            ' customizing the ribbon.
            Dim min As New BarButtonItem() With {.Caption = Localization.BarLocalizer.Active.GetLocalizedString(Localization.BarString.MinimizeRibbon)}
            AddHandler min.ItemClick, Sub() Minimized = Not Minimized
            menu.AddItem(min)
            Dim e As New RibbonCustomizationMenuEventArgs(hit, menu)
            RaiseEvent ShowCustomizationMenu(Me, e)
            If Not e.ShowCustomizationMenu Then menu.Dispose() : Return
            Dim dd = menu.GetDropDown()
            AddHandler dd.Closed, Sub() BeginInvoke(New MethodInvoker(AddressOf menu.Dispose))
            dd.Show(c, pt)
        End Sub

        Friend Sub CloseMenus()
            BarManager.CloseDropDowns(_tabs)
            For Each gv In _groupArea.Controls.OfType(Of RibbonGroupView)()
                For Each st In gv.Strips
                    BarManager.CloseDropDowns(st)
                Next
            Next
        End Sub

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            MyBase.SetBoundsCore(x, y, width, height, specified)
            If Not _minimized AndAlso (specified And BoundsSpecified.Height) <> 0 Then _expandedHeight = height
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Friend ReadOnly Property IsLoading As Boolean
            Get
                Return _initializing
            End Get
        End Property

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Build()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Not _built OrElse _relayoutPending Then Build()
        End Sub

        Friend Sub EnsureBuilt()
            If Not _built OrElse _relayoutPending Then Build()
        End Sub

        Friend Sub OnPagesChanged()
            If _selectedPage IsNot Nothing AndAlso Not Pages.Contains(_selectedPage) Then _selectedPage = Nothing
            RequestRelayout()
        End Sub

        ''' <summary>Schedules a rebuild of the tabs and groups (at once without a window, else on the next message).</summary>
        Friend Sub RequestRelayout()
            If Not _built OrElse _initializing Then Return
            If Not IsHandleCreated Then
                Build()
                Return
            End If
            If _relayoutPending Then Return
            _relayoutPending = True
            BeginInvoke(New MethodInvoker(Sub() If _relayoutPending Then Build()))
        End Sub

        Private Sub Build()
            _built = True
            _relayoutPending = False
            _tabs.SuspendLayout()
            _tabs.Items.Clear()
            QuickToolbarItemLinks.FillToolStrip(_tabs.Items, False)
            If QuickToolbarItemLinks.Count > 0 Then _tabs.Items.Add(New ToolStripSeparator())
            For Each p In Pages
                Dim pg = p
                Dim b As New ToolStripButton(p.Text) With {.Tag = p, .Name = "Page_" & p.Name, .Image = p.ImageOptions.Image, .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText}
                AddHandler b.Click, Sub() SelectedPage = pg
                AddHandler b.DoubleClick, Sub() Minimized = Not Minimized
                b.DoubleClickEnabled = True
                _tabs.Items.Add(b)
            Next
            _tabs.ResumeLayout(True)
            UpdateTabs()
            RebuildGroups()
        End Sub

        ''' <summary>Shows/hides page tabs by their Visible and marks the selected one.</summary>
        Friend Sub UpdateTabs()
            If Not _built Then Return
            For Each b In _tabs.Items.OfType(Of ToolStripButton)()
                Dim p = TryCast(b.Tag, RibbonPage)
                If p Is Nothing Then Continue For
                b.Text = p.Text
                b.Available = p.Visible
                b.Checked = p Is _selectedPage
            Next
            If _selectedPage Is Nothing OrElse Not _selectedPage.Visible Then
                Dim first = Pages.FirstOrDefault(Function(p) p.Visible)
                If first IsNot _selectedPage Then
                    _selectedPage = first
                    For Each b In _tabs.Items.OfType(Of ToolStripButton)()
                        If TypeOf b.Tag Is RibbonPage Then b.Checked = b.Tag Is _selectedPage
                    Next
                    RebuildGroups()
                End If
            End If
        End Sub

        Private Sub RebuildGroups()
            If Not _built Then Return
            _groupArea.SuspendLayout()
            _groupArea.Controls.Clear()
            If _selectedPage IsNot Nothing Then
                For Each g In _selectedPage.Groups
                    If g.View Is Nothing Then g.View = New RibbonGroupView(g)
                    g.View.Refill()
                    g.View.Visible = g.Visible
                    _groupArea.Controls.Add(g.View)
                Next
            End If
            _groupArea.ResumeLayout(True)
            FitHeight()
        End Sub

        ''' <summary>Sizes the ribbon to its tab strip and the rows the group area wraps the groups into.</summary>
        Friend Sub FitHeight()
            If _minimized OrElse Not _built OrElse _groupArea.Controls.Count = 0 Then Return
            Dim h = _tabs.Height + _groupArea.GetPreferredSize(New Size(_groupArea.ClientSize.Width, 0)).Height
            If h <> Height Then Height = h
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Manager.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The on-screen frame of one ribbon group: each link's entry sits on its own small ToolStrip; the
    ''' strips are placed in columns of up to three (as the group's ItemsLayout asks), the caption below.</summary>
    Friend Class RibbonGroupView
        Inherits Panel

        Friend ReadOnly Group As RibbonPageGroup
        Private ReadOnly _caption As Label
        Friend Invalidated As Boolean = True
        Private Const RowHeight As Integer = 25

        Friend Sub New(group As RibbonPageGroup)
            Me.Group = group
            Name = "Group_" & group.Name
            BorderStyle = BorderStyle.FixedSingle
            Margin = New Padding(2)
            _caption = New Label() With {.Dock = DockStyle.Bottom, .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = SystemColors.GrayText, .AutoSize = False, .Height = 16}
            Controls.Add(_caption)
            AddHandler MouseUp, AddressOf RibbonControl.OnRightClick
            AddHandler _caption.MouseUp, AddressOf RibbonControl.OnRightClick
            UpdateCaption()
        End Sub

        ''' <summary>The item strips of this group.</summary>
        Friend ReadOnly Property Strips As IEnumerable(Of ToolStrip)
            Get
                Return Controls.OfType(Of ToolStrip)()
            End Get
        End Property

        Friend Sub UpdateCaption()
            _caption.Text = Group.Text
            _caption.Visible = Group.Text <> ""
        End Sub

        ''' <summary>Rebuilds the item strips from the group's links.</summary>
        Friend Sub Refill()
            SuspendLayout()
            For Each old In Strips.ToList()
                old.Items.Clear()
                Controls.Remove(old)
                old.Dispose()
            Next
            For Each l As BarItemLink In Group.ItemLinks
                For Each tsi In l.Item.GetToolStripItems(l, False)
                    Dim st As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.None, .AutoSize = True, .CanOverflow = False, .ShowItemToolTips = True, .Tag = l, .Name = Group.Name, .Padding = Padding.Empty, .Margin = Padding.Empty}
                    st.Items.Add(tsi)
                    AddHandler st.MouseUp, AddressOf RibbonControl.OnRightClick
                    Controls.Add(st)
                Next
            Next
            ResumeLayout(False)
            FitSize()
            Invalidated = False
        End Sub

        ''' <summary>Places the strips in columns and sizes the frame: a new column after `rows` entries, before a
        ''' BeginGroup link, and for a tall entry (a Large item or a tall editor).</summary>
        Friend Sub FitSize()
            Dim rows As Integer
            Select Case Group.ItemsLayout
                Case RibbonPageGroupItemsLayout.OneRow : rows = 1
                Case RibbonPageGroupItemsLayout.TwoRows : rows = 2
                ' Flow gets the same three-row columns as ThreeRows and Default in this stub,
                ' rather than DevExpress's flowing arrangement of items.
                Case Else : rows = 3
            End Select
            Dim shown = Strips.ToList()
            Dim sizes As New List(Of Size)
            Dim colHeight = 0, rowH = RowHeight
            For Each st In shown
                Dim it = st.Items(0)
                st.Visible = it.Available
                Dim ps = st.GetPreferredSize(Size.Empty)
                If TypeOf it Is ToolStripControlHost Then ps = New Size(it.Width + st.Padding.Horizontal + 4, Math.Max(ps.Height, it.Height + 4))
                sizes.Add(ps)
                If st.Visible Then colHeight = Math.Max(colHeight, ps.Height)
                If st.Visible AndAlso ps.Height <= RowHeight + 8 Then rowH = Math.Max(rowH, ps.Height)
            Next
            colHeight = Math.Max(colHeight, rows * rowH)
            Dim x = 2, y = 2, colW = 0, inCol = 0, right = 2
            For i = 0 To shown.Count - 1
                Dim st = shown(i)
                If Not st.Visible Then Continue For
                Dim link = TryCast(st.Tag, BarItemLink)
                Dim ps = sizes(i)
                Dim tall = ps.Height > RowHeight + 8 OrElse (link IsNot Nothing AndAlso link.Item.RibbonStyle = RibbonItemStyles.Large)
                If inCol > 0 AndAlso (inCol >= rows OrElse tall OrElse y + ps.Height > colHeight + 2 OrElse (link IsNot Nothing AndAlso link.BeginGroup)) Then
                    x += colW + 4 : y = 2 : colW = 0 : inCol = 0
                End If
                st.Bounds = New Rectangle(x, y, ps.Width, ps.Height)
                y += If(tall, ps.Height, rowH)
                colW = Math.Max(colW, ps.Width)
                inCol += If(tall, rows, 1)
                right = x + colW
            Next
            _caption.Height = _caption.Font.Height + 4
            Dim w = Math.Max(right + 2, If(_caption.Visible, TextRenderer.MeasureText(Group.Text, _caption.Font).Width + 8, 20))
            Size = New Size(w + 2, colHeight + 4 + If(_caption.Visible, _caption.Height, 0) + 2)
            Group.Ribbon?.FitHeight()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            FitSize()
        End Sub
    End Class

    ''' <summary>A group of contextual pages (kept; its pages are not shown as tabs here).</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class RibbonPageCategory
        Inherits Component
        Public Property Name As String = ""
        Public Property Control As Control
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property Pages As New RibbonPageList()
    End Class

    Public Class RibbonPageList
        Inherits System.Collections.ObjectModel.Collection(Of RibbonPage)
        Public Sub AddRange(pages As RibbonPage())
            For Each p In pages
                Add(p)
            Next
        End Sub
    End Class

    Public Class RibbonPageCategoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of RibbonPageCategory)
        Public Sub AddRange(categories As RibbonPageCategory())
            For Each c In categories
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>The status bar under a ribbon form: a StatusStrip of item links.</summary>
    Public Class RibbonStatusBar
        Inherits StatusStrip

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf OnLinksChanged)
            Dock = DockStyle.Bottom
            SizingGrip = False
            ShowItemToolTips = True
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property Ribbon As RibbonControl

        Private Sub OnLinksChanged()
            Items.Clear()
            ItemLinks.FillToolStrip(Items, False)
        End Sub
    End Class

    ''' <summary>A form meant to carry a ribbon.</summary>
    Public Class RibbonForm
        Inherits Form

        ''' <summary>
        ''' This is a plain form, so the ribbon stays a docked child under the normal title bar,
        ''' unlike DevExpress's RibbonForm, which draws the ribbon into its title bar area.
        ''' </summary>
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If Ribbon Is Nothing AndAlso TypeOf e.Control Is RibbonControl Then Ribbon = DirectCast(e.Control, RibbonControl)
            If StatusBar Is Nothing AndAlso TypeOf e.Control Is RibbonStatusBar Then StatusBar = DirectCast(e.Control, RibbonStatusBar)
        End Sub
    End Class

    ''' <summary>A floating mini tool bar (kept as settings; not shown).</summary>
    Public Class RibbonMiniToolbar
        Inherits Component
        Public Sub New()
            ItemLinks = New BarItemLinkCollection(Nothing)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property ParentControl As Control
        Public Property Alignment As ContentAlignment
    End Class

    ' ---------------- customization menu ----------------

    Public Delegate Sub RibbonCustomizationMenuEventHandler(sender As Object, e As RibbonCustomizationMenuEventArgs)

    Public Class RibbonHitInfo
        Public Property HitTest As DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest
        Public Property Item As BarItemLink
        Public Property Page As RibbonPage
    End Class

    Public Class RibbonCustomizationMenuEventArgs
        Inherits EventArgs
        Public Sub New(hitInfo As RibbonHitInfo, menu As PopupMenu)
            Me.HitInfo = hitInfo : CustomizationMenu = menu
        End Sub
        Public ReadOnly Property HitInfo As RibbonHitInfo
        Public ReadOnly Property CustomizationMenu As PopupMenu
        Public ReadOnly Property Link As BarItemLink
            Get
                Return If(HitInfo Is Nothing, Nothing, HitInfo.Item)
            End Get
        End Property
        Public Property ShowCustomizationMenu As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon.ViewInfo
    ''' <summary>Ribbon areas (a hit test result). ToolbarItem = 10 as this program's code compares it by number too.</summary>
    Public Enum RibbonHitTest
        None = 0
        Page = 1
        PageHeader = 2
        GroupCaption = 3
        Item = 4
        ItemsPanel = 5
        ApplicationButton = 6
        Toolbar = 7
        ToolbarItemLink = 8
        ToolbarItemLinks = 9
        ToolbarItem = 10
        QAT = 11
        QATBar = 12
        QATDropDownButton = 13
        QATItem = 14
        QAT_LINKS = 15
        QatBorder = 16
        QatButton = 17
        QatCustomizeButton = 18
        QatItemLink = 19
        QatMenuButton = 20
        QatToDownButton = 21
        QuickAccessToolbar = 22
        QuickToolbar = 23
        QuickToolbarItem = 24
        QuickToolbarItemLinks = 25
        StatusBar = 26
        CustomizationLink = 27
        MainButtonContextMenu = 28
        MiniToolbarArea = 29
    End Enum
End Namespace
