' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars: bar items and their links), written from this program's calls.
' Each item is a component; each link of it (in a ribbon group, bar, sub menu or popup menu) is shown as a real
' WinForms ToolStripItem whose Tag is the BarItemLink. Clicking it, pressing the item's ItemShortcut in its form (see
' ShortcutFilter in Manager.vb) or BarItem.PerformClick raises ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
        CheckDropDown
    End Enum

    Public Enum CheckBoxVisibility
        None
        BeforeText
        AfterText
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum MenuDrawMode
        [Default]
        SmallImagesText
        LargeImagesText
        LargeImagesTextDescription
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
        KeyTip = 8
        Glyph = 16
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item : Me.Link = link
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
    End Class

    ''' <summary>An item's key combination: shown beside it in menus; pressed in its form, it clicks the item (ShortcutFilter).</summary>
    Public Class BarShortcut
        Inherits KeyShortcut
        Public Sub New()
        End Sub
        Public Sub New(key As Keys)
            MyBase.New(key)
        End Sub
    End Class

    Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property LargeImage As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property AllowGlyphSkinning As Boolean
    End Class

    ''' <summary>Appearances of an item per state (plain properties).</summary>
    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject()
        Public ReadOnly Property Pressed As New AppearanceObject()
        Public ReadOnly Property Disabled As New AppearanceObject()
    End Class

    ''' <summary>The base of all bar and ribbon commands.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public MustInherit Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _superTip As SuperToolTip
        Private _hint As String = ""
        Private _paintStyle As BarItemPaintStyle
        Private _ribbonStyle As DevExpress.XtraBars.Ribbon.RibbonItemStyles = DevExpress.XtraBars.Ribbon.RibbonItemStyles.All
        Friend ReadOnly LinkList As New List(Of BarItemLink)

        Protected Sub New()
        End Sub

        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property Description As String = ""
        Public Property LargeWidth As Integer
        Public Property SmallWithTextWidth As Integer
        Public Property Alignment As BarItemLinkAlignment
        Public Property AccessibleRole As AccessibleRole = AccessibleRole.Default
        Public Property ItemShortcut As New BarShortcut()
        Public ReadOnly Property ImageOptions As New BarItemImageOptions()
        Public ReadOnly Property ItemInMenuAppearance As New BarItemAppearances()
        ''' <summary>The manager whose Items hold this item (a BarManager or a ribbon's manager).</summary>
        Public Property Manager As BarManager

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "") : OnChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : OnChanged()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value : OnChanged()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = If(value, "") : OnChanged()
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As SuperToolTip)
                _superTip = value : OnChanged()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return _paintStyle
            End Get
            Set(value As BarItemPaintStyle)
                _paintStyle = value : OnChanged()
            End Set
        End Property

        Public Property RibbonStyle As DevExpress.XtraBars.Ribbon.RibbonItemStyles
            Get
                Return _ribbonStyle
            End Get
            Set(value As DevExpress.XtraBars.Ribbon.RibbonItemStyles)
                _ribbonStyle = value : OnChanged()
            End Set
        End Property

        ''' <summary>All links that show this item.</summary>
        Public ReadOnly Property Links As IList(Of BarItemLink)
            Get
                Return LinkList.AsReadOnly()
            End Get
        End Property

        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler

        ''' <summary>Raises ItemClick as a user click does.</summary>
        Public Sub PerformClick()
            OnClick(If(LinkList.Count > 0, LinkList(0), Nothing))
        End Sub

        Protected Friend Overridable Sub OnClick(link As BarItemLink)
            Dim e As New ItemClickEventArgs(Me, link)
            RaiseEvent ItemPress(Me, e)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub

        ''' <summary>Refreshes every shown link after a property change.</summary>
        Protected Friend Sub OnChanged()
            For Each l In LinkList.ToArray()
                l.UpdateUI()
            Next
        End Sub

        Friend Overridable Function CreateLink() As BarItemLink
            Return New BarItemLink(Me)
        End Function

        ''' <summary>Builds the WinForms entry for one link.</summary>
        Friend Overridable Function CreateToolStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim tsi As ToolStripItem
            If inMenu Then tsi = New ToolStripMenuItem() Else tsi = New ToolStripButton()
            AddHandler tsi.Click, Sub() If link.Enabled Then OnClick(link)
            Return tsi
        End Function

        ''' <summary>Brings a link's entry up to date with the item.</summary>
        Friend Overridable Sub UpdateToolStripItem(link As BarItemLink, tsi As ToolStripItem, inMenu As Boolean)
            tsi.Text = link.Caption
            tsi.Name = Name
            ' ImageOptions.SvgImage is never shown in this stub, because the entry gets only Image
            ' or LargeImage, unlike DevExpress, which draws an item's SVG image.
            Dim img As Image = If(ImageOptions.Image, ImageOptions.LargeImage)
            tsi.Image = img
            Dim ps = If(link.UserPaintStyle.HasValue, link.UserPaintStyle.Value, PaintStyle)
            If img Is Nothing OrElse ps = BarItemPaintStyle.Caption Then
                tsi.DisplayStyle = ToolStripItemDisplayStyle.Text
            ElseIf Not inMenu AndAlso RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText Then
                tsi.DisplayStyle = ToolStripItemDisplayStyle.Image
            Else
                tsi.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            End If
            Dim tip As String = If(_superTip IsNot Nothing, _superTip.GetText(), "")
            If tip = "" Then tip = _hint
            tsi.ToolTipText = If(tip = "", Nothing, tip)
            Dim mi = TryCast(tsi, ToolStripMenuItem)
            If mi IsNot Nothing AndAlso ItemShortcut IsNot Nothing AndAlso ItemShortcut.Key <> Keys.None Then mi.ShortcutKeyDisplayString = ItemShortcut.ToString()
        End Sub

        ''' <summary>The entries a link adds to its container (a button group adds its children's).</summary>
        Friend Overridable Function GetToolStripItems(link As BarItemLink, inMenu As Boolean) As IEnumerable(Of ToolStripItem)
            Return {link.GetToolStripItem(inMenu)}
        End Function

        Public Overrides Function ToString() As String
            Return _caption
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each l In LinkList.ToArray()
                    If l.Owner IsNot Nothing Then l.Owner.Remove(l)
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>One appearance of an item in a container.</summary>
    Public Class BarItemLink
        Private _caption As String
        Private _visible As Boolean = True
        Private _beginGroup As Boolean
        Friend Owner As BarItemLinkCollection
        Friend UserPaintStyle As BarItemPaintStyle?
        Friend TsItem As ToolStripItem
        Private _tsInMenu As Boolean

        Friend Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem

        Public Property Caption As String
            Get
                Return If(_caption, Item.Caption)
            End Get
            Set(value As String)
                _caption = value : UpdateUI()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : UpdateUI()
            End Set
        End Property

        Public Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
            Set(value As Boolean)
                If _beginGroup = value Then Return
                _beginGroup = value
                If Owner IsNot Nothing Then Owner.NotifyChanged()
            End Set
        End Property

        ''' <summary>
        ''' KeyTip is stored but never shown in this stub, unlike DevExpress, whose ribbon shows key
        ''' tips over its items when the Alt key is pressed.
        ''' </summary>
        Public Property KeyTip As String = ""

        Public ReadOnly Property Enabled As Boolean
            Get
                Return Item.Enabled AndAlso (Owner Is Nothing OrElse Owner.Enabled())
            End Get
        End Property

        ''' <summary>True when the link is shown (its item is visible and so are the link and its container).</summary>
        Friend ReadOnly Property IsShown As Boolean
            Get
                If Not _visible Then Return False
                If Item.Visibility = BarItemVisibility.Never OrElse Item.Visibility = BarItemVisibility.OnlyInCustomizing Then Return False
                Return Owner Is Nothing OrElse Owner.Shown()
            End Get
        End Property

        ''' <summary>Gives the keyboard focus to the link's entry (its editor for an edit item).</summary>
        Public Overridable Sub Focus()
            If TsItem IsNot Nothing AndAlso TsItem.Owner IsNot Nothing Then TsItem.Select()
        End Sub

        Friend Function GetToolStripItem(inMenu As Boolean) As ToolStripItem
            If TsItem Is Nothing OrElse _tsInMenu <> inMenu Then
                TsItem = Item.CreateToolStripItem(Me, inMenu)
                TsItem.Tag = Me
                _tsInMenu = inMenu
            End If
            UpdateUI(False)
            Return TsItem
        End Function

        Friend Sub UpdateUI()
            UpdateUI(True)
        End Sub

        ' Applies the item's state to the entry; in a bar or ribbon group a change of shown/hidden re-lays out the container.
        Private Sub UpdateUI(notify As Boolean)
            If TsItem Is Nothing Then Return
            Dim oldText = TsItem.Text
            Item.UpdateToolStripItem(Me, TsItem, _tsInMenu)
            TsItem.Enabled = Enabled
            Dim shown = IsShown
            Dim changed = TsItem.Available <> shown OrElse (shown AndAlso oldText <> TsItem.Text)
            TsItem.Available = shown
            If notify AndAlso changed AndAlso Owner IsNot Nothing AndAlso Not Owner.InMenu() Then Owner.NotifyChanged()
        End Sub

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    ''' <summary>The links of a container (ribbon group, bar, sub menu, popup menu, status bar); adding an item creates
    ''' its link. The container says whether its links are menu entries and whether it is shown and enabled, and hears
    ''' of changes to its links.</summary>
    Public Class BarItemLinkCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of BarItemLink)
        Private ReadOnly _changed As Action
        Friend InMenu As Func(Of Boolean) = Function() False
        Friend Shown As Func(Of Boolean) = Function() True
        Friend Enabled As Func(Of Boolean) = Function() True

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As BarItemLink
            Get
                Return _list(index)
            End Get
        End Property

        Public Function Add(item As BarItem) As BarItemLink
            Return Insert(_list.Count, item)
        End Function

        Public Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l = Add(item)
            l.BeginGroup = beginGroup
            Return l
        End Function

        Public Function Add(item As BarItem, keyTip As String) As BarItemLink
            Dim l = Add(item)
            l.KeyTip = keyTip
            Return l
        End Function

        Public Sub AddRange(items As BarItem())
            For Each it In items
                If it IsNot Nothing Then Insert(_list.Count, it)
            Next
        End Sub

        Public Function Insert(index As Integer, item As BarItem) As BarItemLink
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            Dim l = item.CreateLink()
            l.Owner = Me
            item.LinkList.Add(l)
            _list.Insert(Math.Max(0, Math.Min(index, _list.Count)), l)
            NotifyChanged()
            Return l
        End Function

        Public Sub Remove(link As BarItemLink)
            If link Is Nothing OrElse Not _list.Remove(link) Then Return
            link.Item.LinkList.Remove(link)
            link.Owner = Nothing
            NotifyChanged()
        End Sub

        Public Sub RemoveAt(index As Integer)
            Remove(_list(index))
        End Sub

        Public Sub Clear()
            For Each l In _list
                l.Item.LinkList.Remove(l)
                l.Owner = Nothing
            Next
            _list.Clear()
            NotifyChanged()
        End Sub

        Public Function Contains(link As BarItemLink) As Boolean
            Return _list.Contains(link)
        End Function

        Public Function IndexOf(link As BarItemLink) As Integer
            Return _list.IndexOf(link)
        End Function

        Friend Sub NotifyChanged()
            If _changed IsNot Nothing Then _changed()
        End Sub

        ''' <summary>Re-applies visibility/enabled state of every link (after the container's own state changed).</summary>
        Friend Sub UpdateAll()
            For Each l In _list
                l.UpdateUI()
            Next
        End Sub

        ''' <summary>Fills a WinForms item list with these links (separators before BeginGroup links).</summary>
        Friend Sub FillToolStrip(target As ToolStripItemCollection, inMenu As Boolean)
            Dim first = True
            For Each l In _list
                If l.BeginGroup AndAlso Not first Then target.Add(New ToolStripSeparator())
                For Each tsi In l.Item.GetToolStripItems(l, inMenu)
                    target.Add(tsi)
                Next
                first = False
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>Designer description of a link; adding it to LinksPersistInfo adds the link.</summary>
    Public Class LinkPersistInfo
        Public Sub New()
        End Sub
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.UserDefine = userDefine : Me.Item = item : Me.PaintStyle = paintStyle
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, image As Image, paintStyle As BarItemPaintStyle, keyTip As String, dropDownKeyTip As String)
            Me.UserDefine = userDefine : Me.Item = item : Me.Caption = caption : Me.BeginGroup = beginGroup : Me.Visible = visible
            Me.PaintStyle = paintStyle : Me.KeyTip = keyTip
        End Sub
        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
        Friend UserDefine As BarLinkUserDefines
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property KeyTip As String = ""

        Friend Sub ApplyTo(links As BarItemLinkCollection)
            If Item Is Nothing Then Return
            Dim l = links.Add(Item, BeginGroup)
            l.KeyTip = If(KeyTip, "")
            If Not Visible Then l.Visible = False
            If (UserDefine And BarLinkUserDefines.PaintStyle) <> 0 Then l.UserPaintStyle = PaintStyle
            If (UserDefine And BarLinkUserDefines.Caption) <> 0 AndAlso Not String.IsNullOrEmpty(Caption) Then l.Caption = Caption
        End Sub
    End Class

    ''' <summary>LinksPersistInfo of a bar or sub item: each entry becomes a link at once.</summary>
    Public Class LinksInfo
        Inherits OwnedCollection(Of LinkPersistInfo)
        Friend Sub New(links As BarItemLinkCollection)
            MyBase.New(Sub(i, owned) If owned Then i.ApplyTo(links))
        End Sub
    End Class

    ' ---------------- concrete items ----------------

    ''' <summary>A command button.</summary>
    Public Class BarButtonItem
        Inherits BarItem
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            Me.Caption = caption
            If manager IsNot Nothing Then manager.Items.Add(Me)
        End Sub

        ''' <summary>
        ''' ButtonStyle is stored but never read in this stub, so Check does not give a toggle
        ''' button, unlike DevExpress, where a Check-style button flips its Down state on each
        ''' click.
        ''' </summary>
        Public Property ButtonStyle As BarButtonStyle
        Public Property ActAsDropDown As Boolean
        Public Property DropDownEnabled As Boolean = True
        ''' <summary>A PopupMenu or PopupControlContainer shown from the item's drop-down arrow.</summary>
        Public Property DropDownControl As Object

        Friend Overrides Function CreateLink() As BarItemLink
            Return New BarButtonItemLink(Me)
        End Function

        Friend Overrides Function CreateToolStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim dd = GetDropDown()
            If dd Is Nothing OrElse Not DropDownEnabled Then Return MyBase.CreateToolStripItem(link, inMenu)
            Dim tsi As ToolStripDropDownItem
            If inMenu Then
                tsi = New ToolStripMenuItem()
            ElseIf ActAsDropDown Then
                tsi = New ToolStripDropDownButton()
            Else
                Dim sb As New ToolStripSplitButton()
                AddHandler sb.ButtonClick, Sub() If link.Enabled Then OnClick(link)
                tsi = sb
            End If
            tsi.DropDown = dd
            Return tsi
        End Function

        Private Function GetDropDown() As ToolStripDropDown
            Dim pm = TryCast(DropDownControl, PopupMenuBase)
            If pm IsNot Nothing Then Return pm.GetDropDown()
            Dim pc = TryCast(DropDownControl, PopupControlContainer)
            If pc IsNot Nothing Then Return pc.GetDropDown()
            Return Nothing
        End Function
    End Class

    Public Class BarButtonItemLink
        Inherits BarItemLink
        Friend Sub New(item As BarItem)
            MyBase.New(item)
        End Sub
    End Class

    ''' <summary>A toggle: a click flips Checked (raising CheckedChanged) and raises ItemClick.</summary>
    Public Class BarCheckItem
        Inherits BarItem
        Private _checked As Boolean

        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, isChecked As Boolean)
            _checked = isChecked
            If manager IsNot Nothing Then manager.Items.Add(Me)
        End Sub

        ''' <summary>
        ''' Both CheckBoxVisibility settings are stored but never read in this stub, unlike
        ''' DevExpress, which draws a check box before or after the caption when they are set.
        ''' </summary>
        Public Property CheckBoxVisibility As CheckBoxVisibility
        Public Property CheckBoxVisibilityInMenu As CheckBoxVisibility

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                SetChecked(value, Nothing)
            End Set
        End Property

        Public Property BindableChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Event CheckedChanged As ItemClickEventHandler

        Private Sub SetChecked(value As Boolean, link As BarItemLink)
            If _checked = value Then Return
            _checked = value
            OnChanged()
            RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, If(link, If(LinkList.Count > 0, LinkList(0), Nothing))))
        End Sub

        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            SetChecked(Not _checked, link)
            MyBase.OnClick(link)
        End Sub

        Friend Overrides Sub UpdateToolStripItem(link As BarItemLink, tsi As ToolStripItem, inMenu As Boolean)
            MyBase.UpdateToolStripItem(link, tsi, inMenu)
            Dim b = TryCast(tsi, ToolStripButton)
            If b IsNot Nothing Then b.Checked = _checked
            Dim mi = TryCast(tsi, ToolStripMenuItem)
            If mi IsNot Nothing Then mi.Checked = _checked
        End Sub
    End Class

    ''' <summary>A text (and image) shown in a bar, ribbon or status bar.</summary>
    Public Class BarStaticItem
        Inherits BarItem
        ''' <summary>
        ''' AllowHtmlText is stored but never read in this stub, so tags in Caption show as plain
        ''' text, unlike DevExpress, which renders them when the option is on.
        ''' </summary>
        Public Property AllowHtmlText As DefaultBoolean

        Friend Overrides Function CreateToolStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            If inMenu Then Return MyBase.CreateToolStripItem(link, inMenu)
            Dim lb As New ToolStripLabel()
            AddHandler lb.Click, Sub() OnClick(link)
            Return lb
        End Function
    End Class

    ''' <summary>A sub menu whose links drop down.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf OnLinksChanged) With {.InMenu = Function() True}
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        ''' <summary>
        ''' MenuDrawMode is stored but never read in this stub, so the menu always shows the
        ''' entries' usual images, unlike DevExpress, which switches between small and large images
        ''' with descriptions.
        ''' </summary>
        Public Property MenuDrawMode As MenuDrawMode

        Public Sub AddItem(item As BarItem)
            ItemLinks.Add(item)
        End Sub

        Friend Overrides Function CreateToolStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim tsi As ToolStripDropDownItem
            If inMenu Then tsi = New ToolStripMenuItem() Else tsi = New ToolStripDropDownButton()
            Return tsi
        End Function

        Friend Overrides Sub UpdateToolStripItem(link As BarItemLink, tsi As ToolStripItem, inMenu As Boolean)
            MyBase.UpdateToolStripItem(link, tsi, inMenu)
            Dim dd = DirectCast(tsi, ToolStripDropDownItem)
            If dd.DropDownItems.Count = 0 AndAlso ItemLinks.Count > 0 Then ItemLinks.FillToolStrip(dd.DropDownItems, True)
        End Sub

        Private Sub OnLinksChanged()
            For Each l In LinkList
                Dim dd = TryCast(l.TsItem, ToolStripDropDownItem)
                If dd Is Nothing Then Continue For
                dd.DropDownItems.Clear()
                ItemLinks.FillToolStrip(dd.DropDownItems, True)
            Next
        End Sub
    End Class

    ''' <summary>A set of buttons shown side by side.</summary>
    Public Class BarButtonGroup
        Inherits BarItem

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf OnLinksChanged) With {.Shown = Function() Visibility <> BarItemVisibility.Never, .Enabled = Function() Enabled}
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection

        Friend Overrides Function GetToolStripItems(link As BarItemLink, inMenu As Boolean) As IEnumerable(Of ToolStripItem)
            Dim res As New List(Of ToolStripItem)
            For Each l As BarItemLink In ItemLinks
                res.AddRange(l.Item.GetToolStripItems(l, inMenu))
            Next
            Return res
        End Function

        Private Sub OnLinksChanged()
            For Each l In LinkList
                If l.Owner IsNot Nothing Then l.Owner.NotifyChanged()
            Next
        End Sub
    End Class

    ''' <summary>An item hosting an editor built from its repository item (Edit); EditValue follows the editor both ways.</summary>
    Partial Public Class BarEditItem
        Inherits BarItem
        Private _editValue As Object
        Friend EditObject As Object
        Private _syncing As Boolean

        Public Property EditWidth As Integer
        Public Property EditHeight As Integer
        Public Property CaptionAlignment As HorzAlignment
        Public Property CaptionToEditorIndent As Integer

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(_editValue, value) Then Return
                _editValue = value
                PushValueToEditors()
                If Manager Is Nothing OrElse Not Manager.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Event EditValueChanged As EventHandler

        Friend Overrides Function CreateLink() As BarItemLink
            Return New BarEditItemLink(Me)
        End Function

        Private Sub PushValueToEditors()
            If _syncing Then Return
            _syncing = True
            Try
                For Each l In LinkList
                    Dim el = TryCast(l, BarEditItemLink)
                    If el IsNot Nothing AndAlso el.Editor IsNot Nothing Then
                        BarManager.LastActiveEditLink = el
                        EditorHosting.SetValue(el.Editor, _editValue)
                    End If
                Next
            Finally
                _syncing = False
            End Try
        End Sub

        Friend Sub ValueFromEditor(link As BarEditItemLink)
            If _syncing OrElse link.Editor Is Nothing Then Return
            BarManager.LastActiveEditLink = link
            Dim v = EditorHosting.GetValue(link.Editor)
            If Object.Equals(_editValue, v) Then Return
            _syncing = True
            Try
                _editValue = v
                For Each l In LinkList
                    Dim el = TryCast(l, BarEditItemLink)
                    If el IsNot Nothing AndAlso el IsNot link AndAlso el.Editor IsNot Nothing Then EditorHosting.SetValue(el.Editor, v)
                Next
            Finally
                _syncing = False
            End Try
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Function CreateToolStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim el = DirectCast(link, BarEditItemLink)
            Dim ed = EditorHosting.CreateEditor(EditObject)
            If EditWidth > 0 Then ed.Width = EditWidth
            If EditHeight > 0 Then ed.Height = EditHeight
            el.Editor = ed
            BarManager.LastActiveEditLink = el
            _syncing = True
            Try
                EditorHosting.SetValue(ed, _editValue)
            Finally
                _syncing = False
            End Try
            EditorHosting.OnValueChanged(ed, Sub() ValueFromEditor(el))
            AddHandler ed.Enter, Sub() BarManager.LastActiveEditLink = el
            Dim host As New Panel() With {.Height = ed.Height + 2, .Margin = New Padding(0)}
            Dim lb As New Label() With {.AutoSize = True, .Top = 3, .Left = 0, .Text = Caption}
            host.Controls.Add(lb)
            host.Controls.Add(ed)
            el.CaptionLabel = lb
            LayoutHost(host, lb, ed)
            AddHandler ed.SizeChanged, Sub() LayoutHost(host, lb, ed)
            Return New ToolStripControlHost(host) With {.AutoSize = False, .Size = host.Size}
        End Function

        Private Sub LayoutHost(host As Panel, lb As Label, ed As Control)
            lb.Visible = lb.Text <> ""
            ed.Left = If(lb.Text <> "", lb.PreferredWidth + 4 + CaptionToEditorIndent, 0)
            ed.Top = 1
            host.Size = New Size(ed.Right + 2, Math.Max(ed.Height + 2, lb.PreferredHeight + 4))
            For Each l In LinkList
                If l.TsItem IsNot Nothing AndAlso TypeOf l.TsItem Is ToolStripControlHost AndAlso DirectCast(l.TsItem, ToolStripControlHost).Control Is host Then l.TsItem.Size = host.Size
            Next
        End Sub

        Friend Overrides Sub UpdateToolStripItem(link As BarItemLink, tsi As ToolStripItem, inMenu As Boolean)
            Dim el = DirectCast(link, BarEditItemLink)
            If el.CaptionLabel IsNot Nothing AndAlso el.CaptionLabel.Text <> link.Caption Then
                el.CaptionLabel.Text = link.Caption
                If el.Editor IsNot Nothing Then LayoutHost(DirectCast(el.Editor.Parent, Panel), el.CaptionLabel, el.Editor)
            End If
            tsi.Name = Name
            Dim tip As String = If(SuperTip IsNot Nothing, SuperTip.GetText(), Hint)
            tsi.ToolTipText = If(tip = "", Nothing, tip)
        End Sub
    End Class

    Public Class BarEditItemLink
        Inherits BarItemLink
        Friend Editor As Control
        Friend CaptionLabel As Label

        Friend Sub New(item As BarItem)
            MyBase.New(item)
        End Sub

        ''' <summary>The hosted editor control (Nothing until the link is shown).</summary>
        Public ReadOnly Property ActiveEditor As Control
            Get
                Return Editor
            End Get
        End Property

        ''' <summary>Commits the editor's current value to the item's EditValue.</summary>
        Public Sub PostEditor()
            Dim it = TryCast(Item, BarEditItem)
            If it IsNot Nothing Then it.ValueFromEditor(Me)
        End Sub

        Public Overrides Sub Focus()
            If Editor IsNot Nothing AndAlso Editor.CanFocus Then Editor.Focus() Else MyBase.Focus()
        End Sub
    End Class

    ' ---------------- popups ----------------

    ''' <summary>A context menu of item links (a real ContextMenuStrip).</summary>
    Public Class PopupMenuBase
        Inherits Component
        Implements ISupportInitialize

        Private _dropDown As ContextMenuStrip

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf OnLinksChanged) With {.InMenu = Function() True}
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public Property Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl
        Public Property MenuDrawMode As MenuDrawMode

        Public Sub AddItem(item As BarItem)
            ItemLinks.Add(item)
        End Sub

        ''' <summary>Shows the menu at a screen point.</summary>
        Public Sub ShowPopup(screenPoint As Point)
            GetDropDown().Show(screenPoint)
        End Sub

        Public ReadOnly Property Visible As Boolean
            Get
                Return _dropDown IsNot Nothing AndAlso _dropDown.Visible
            End Get
        End Property

        Friend Function GetDropDown() As ContextMenuStrip
            If _dropDown Is Nothing Then
                _dropDown = New ContextMenuStrip()
                ItemLinks.FillToolStrip(_dropDown.Items, True)
            End If
            Return _dropDown
        End Function

        Private Sub OnLinksChanged()
            If _dropDown Is Nothing Then Return
            _dropDown.Items.Clear()
            ItemLinks.FillToolStrip(_dropDown.Items, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _dropDown IsNot Nothing Then _dropDown.Dispose() : _dropDown = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PopupMenu
        Inherits PopupMenuBase
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    ''' <summary>A panel of controls shown as a drop-down (hidden on the form until it drops down).</summary>
    Partial Public Class PopupControlContainer
        Inherits Panel
        Implements ISupportInitialize

        Private _dropDown As ToolStripDropDown
        Private _host As ToolStripControlHost
        Private _homeParent As Control

        Public Sub New()
            Visible = False
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl
        Public Property Manager As BarManager

        Friend Function GetDropDown() As ToolStripDropDown
            If _dropDown Is Nothing Then
                _dropDown = New ToolStripDropDown() With {.Padding = Padding.Empty}
                AddHandler _dropDown.Opening, Sub()
                                                  _homeParent = Me.Parent
                                                  If _host Is Nothing Then
                                                      _host = New ToolStripControlHost(Me) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
                                                      _dropDown.Items.Add(_host)
                                                  End If
                                                  _host.Size = Me.Size
                                                  Me.Visible = True
                                              End Sub
                AddHandler _dropDown.Opened, Sub() If _dropDown.Items.Count = 0 Then _dropDown.Close()
            End If
            Return _dropDown
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _dropDown IsNot Nothing Then _dropDown.Dispose() : _dropDown = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
