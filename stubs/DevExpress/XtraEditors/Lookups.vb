' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: LookUpEdit, CheckedComboBoxEdit, PopupContainerEdit, list boxes, SearchControl), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum PopupFilterMode
        [Default]
        StartsWith
        Contains
    End Enum

    ''' <summary>Common part of LookUpEdit and GridLookUpEdit: a drop-down list of the data source's rows.
    ''' EditValue is the ValueMember of the chosen row, the text is its DisplayMember.</summary>
    Public Class LookUpEditBase
        Inherits PopupBaseEdit
        Private fKeysList As List(Of Object)
        Private fItemsStale As Boolean = True

        ''' <summary>The keys of the listed rows (made on first use: base constructors call in before field initializers run).</summary>
        Private ReadOnly Property fKeys As List(Of Object)
            Get
                If fKeysList Is Nothing Then fKeysList = New List(Of Object)
                Return fKeysList
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            ' The list is a plain DropDownList combo that shows only the DisplayMember text. Rows
            ' cannot be typed or searched for, and no columns appear, whereas the DevExpress
            ' LookUpEdit shows a column popup and by default finds rows as the user types.
            Dim cb As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .FlatStyle = FlatStyle.Standard}
            AddHandler cb.SelectedIndexChanged, AddressOf ComboIndexChanged
            AddHandler cb.DropDown, AddressOf ComboDropDown
            Return cb
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemLookUpEditBase()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEditBase)
            End Get
        End Property

        Protected ReadOnly Property Combo As ComboBox
            Get
                Return CType(fInner, ComboBox)
            End Get
        End Property

        Private Sub ComboDropDown(sender As Object, e As EventArgs)
            RebuildItems()
        End Sub

        ''' <summary>Fills the list with the display text of each data source row.</summary>
        Protected Sub RebuildItems()
            Dim p = Properties
            Dim rows = p.GetRows()
            Dim dm = p.EffectiveDisplayMember()
            fUpdatingDisplay = True
            Try
                Combo.BeginUpdate()
                Combo.Items.Clear()
                fKeys.Clear()
                For Each r In rows
                    fKeys.Add(DataHelper.GetField(r, p.ValueMember))
                    Dim dv = DataHelper.GetField(r, dm)
                    Dim s = p.FormatWithDisplayFormat(dv)
                    Combo.Items.Add(If(s, Convert.ToString(dv)))
                Next
                Combo.EndUpdate()
                fItemsStale = False
                Dim idx = IndexOfKey(EditValue)
                Combo.SelectedIndex = idx
            Finally
                fUpdatingDisplay = False
            End Try
        End Sub

        Private Function IndexOfKey(v As Object) As Integer
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return -1
            For i = 0 To fKeys.Count - 1
                If DataHelper.KeysEqual(fKeys(i), v) Then Return i
            Next
            Return -1
        End Function

        Private Sub ComboIndexChanged(sender As Object, e As EventArgs)
            If Not TakesUserChange() Then Return
            Dim i = Combo.SelectedIndex
            If i >= 0 AndAlso i < fKeys.Count Then SetEditValueFromUser(fKeys(i))
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If fItemsStale Then
                RebuildItems()
            Else
                Dim idx = IndexOfKey(EditValue)
                If idx < 0 AndAlso EditValue IsNot Nothing AndAlso Not TypeOf EditValue Is DBNull AndAlso Properties.GetIndexByKeyValue(EditValue) >= 0 Then
                    RebuildItems()
                    Return
                End If
                Combo.SelectedIndex = idx
            End If
            OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            fItemsStale = True
            If fInner IsNot Nothing Then Combo.Enabled = Not Properties.ReadOnly
            MyBase.OnPropertiesChanged()
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            Return Properties.GetDisplayText(EditValue)
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            Dim row = Properties.GetDataSourceRowByDisplayValue(value)
            If row IsNot Nothing Then EditValue = DataHelper.GetField(row, Properties.ValueMember)
        End Sub

        ''' <summary>The index of the chosen row in the data source (-1 when none).</summary>
        Public Property ItemIndex As Integer
            Get
                Return Properties.GetIndexByKeyValue(EditValue)
            End Get
            Set(value As Integer)
                If value < 0 Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.GetKeyValue(value)
                End If
            End Set
        End Property

        ''' <summary>The data source row of the current EditValue (a DataRowView for tables).</summary>
        Public Function GetSelectedDataRow() As Object
            Return Properties.GetDataSourceRowByKeyValue(EditValue)
        End Function

        ''' <summary>A field of the current row.</summary>
        Public Function GetColumnValue(fieldName As String) As Object
            Return DataHelper.GetField(GetSelectedDataRow(), fieldName)
        End Function

        Public Sub Clear()
            EditValue = Nothing
        End Sub

    End Class

    Public Class LookUpEdit
        Inherits LookUpEditBase

        ''' <summary>
        ''' CustomDrawCell is never raised in this stub, since the combo list draws no cells,
        ''' whereas DevExpress fires it for each popup cell it paints.
        ''' </summary>
        Public Event CustomDrawCell As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellEventHandler

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property
    End Class

    ''' <summary>Shows a control in a drop-down below an editor.</summary>
    Friend Class PopupHost
        Private fDrop As ToolStripDropDown
        Private fHost As ToolStripControlHost
        Public Event Closed As EventHandler

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return fDrop IsNot Nothing AndAlso fDrop.Visible
            End Get
        End Property

        Public Sub Show(owner As Control, content As Control, width As Integer)
            Close()
            If fHost Is Nothing OrElse fHost.Control IsNot content Then
                fHost = New ToolStripControlHost(content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
                fDrop = New ToolStripDropDown() With {.AutoSize = False, .Padding = Padding.Empty}
                fDrop.Items.Add(fHost)
                AddHandler fDrop.Closed, Sub(s, e) RaiseEvent Closed(Me, EventArgs.Empty)
            End If
            content.Visible = True
            Dim sz As New Size(Math.Max(width, content.Width), Math.Max(content.Height, 40))
            fHost.Size = sz
            fDrop.Size = New Size(sz.Width + 2, sz.Height + 2)
            fDrop.Show(owner, New Point(0, owner.Height))
            content.Focus()
        End Sub

        Public Sub Close()
            If fDrop IsNot Nothing AndAlso fDrop.Visible Then fDrop.Close()
        End Sub
    End Class

    ''' <summary>A text box with a drop-down button that opens a popup (CheckedComboBoxEdit, PopupContainerEdit).</summary>
    Public Class PopupContainerEditBase
        Inherits PopupBaseEdit
        Friend ReadOnly fPopup As New PopupHost()
        Private fDropButton As Button

        Public Sub New()
            MyBase.New()
            Box.ReadOnly = True
            fDropButton = New Button() With {.Text = "▾", .Dock = DockStyle.Right, .Width = 22, .TabStop = False, .FlatStyle = FlatStyle.System}
            AddHandler fDropButton.Click, Sub(s, e) TogglePopup()
            AddHandler fInner.Click, Sub(s, e) If Not fPopup.IsOpen Then TogglePopup()
            Controls.Add(fDropButton)
            AddHandler fPopup.Closed, AddressOf PopupClosed
        End Sub

        Private Sub TogglePopup()
            If fPopup.IsOpen Then
                ClosePopup()
            Else
                ShowPopup()
            End If
        End Sub

        ''' <summary>The control shown in the popup.</summary>
        Protected Overridable Function GetPopupContent() As Control
            Return Nothing
        End Function

        Protected Overridable Sub OnPopupClosed()
        End Sub

        Private Sub PopupClosed(sender As Object, e As EventArgs)
            OnPopupClosed()
        End Sub

        Friend Overrides Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled Then Return
            Dim c = GetPopupContent()
            If c Is Nothing Then Return
            fPopup.Show(Me, c, Width)
        End Sub

        Friend Overrides Sub ClosePopup()
            fPopup.Close()
        End Sub

        Protected Overrides Function ParseEditText(text As String) As Object
            Return EditValue
        End Function

        Protected Overrides Function FormatEditText(value As Object) As String
            Return Properties.GetDisplayText(value)
        End Function
    End Class

    ''' <summary>A CheckedComboBoxEdit: EditValue is the checked values joined as "v1, v2".</summary>
    Public Class CheckedComboBoxEdit
        Inherits PopupContainerEditBase
        Private fList As CheckedListBox
        Private fFilling As Boolean

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCheckedComboBoxEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckedComboBoxEdit)
            End Get
        End Property

        Private ReadOnly Property HasSelectAll As Boolean
            Get
                Return Not String.IsNullOrEmpty(Properties.SelectAllItemCaption)
            End Get
        End Property

        Protected Overrides Function GetPopupContent() As Control
            If fList Is Nothing Then
                fList = New CheckedListBox() With {.CheckOnClick = True, .IntegralHeight = False, .BorderStyle = System.Windows.Forms.BorderStyle.None}
                AddHandler fList.ItemCheck, AddressOf ListItemCheck
            End If
            Properties.RefreshBoundItems()
            Properties.CheckByEditValue(EditValue)
            Dim items = Properties.GetItems()
            fFilling = True
            Try
                fList.Items.Clear()
                ' The select-all row starts checked only when every item is, and is never grayed.
                ' It keeps that state as single items change until the popup is filled again,
                ' whereas in DevExpress it follows the items and turns grayed when only some are
                ' checked.
                If HasSelectAll Then fList.Items.Add(Properties.SelectAllItemCaption, items.Count > 0 AndAlso items.All(Function(i) i.CheckState = CheckState.Checked))
                For Each it In items
                    fList.Items.Add(it.ToString(), it.CheckState = CheckState.Checked)
                Next
            Finally
                fFilling = False
            End Try
            ' A DropDownRows below 7 is raised to 7, then capped by the item count. With 20 items
            ' and DropDownRows 3, the list is sized for 7 rows, whereas DevExpress would show 3.
            Dim rowsShown = Math.Max(1, Math.Min(fList.Items.Count, Math.Max(Properties.DropDownRows, 7)))
            fList.Height = rowsShown * (fList.ItemHeight + 1) + 6
            fList.Width = Math.Max(Width, 150)
            Return fList
        End Function

        Private Sub ListItemCheck(sender As Object, e As ItemCheckEventArgs)
            If fFilling Then Return
            Dim offset = If(HasSelectAll, 1, 0)
            Dim items = Properties.GetItems()
            If HasSelectAll AndAlso e.Index = 0 Then
                fFilling = True
                Try
                    For i = 1 To fList.Items.Count - 1
                        fList.SetItemChecked(i, e.NewValue = CheckState.Checked)
                        items(i - 1).CheckState = e.NewValue
                    Next
                Finally
                    fFilling = False
                End Try
            Else
                Dim idx = e.Index - offset
                If idx >= 0 AndAlso idx < items.Count Then items(idx).CheckState = e.NewValue
            End If
            ' Each click writes EditValue at once, and the popup has no OK or Cancel buttons,
            ' whereas the DevExpress CheckedComboBoxEdit by default commits the checked items only
            ' when its popup closes.
            ApplyCheckedItems()
        End Sub

        Private Sub ApplyCheckedItems()
            SetEditValueFromUser(Properties.JoinValues(Properties.GetItems().GetCheckedValues()))
            RefreshDisplay()
        End Sub

        ''' <summary>Sets the edit value ("v1, v2") and checks the matching items.</summary>
        Public Sub SetEditValue(value As Object)
            EditValue = value
            Properties.CheckByEditValue(value)
        End Sub

        Protected Overrides Sub UpdateDisplay()
            Properties.CheckByEditValue(EditValue)
            MyBase.UpdateDisplay()
        End Sub
    End Class

    ''' <summary>An editor whose popup shows a PopupContainerControl.</summary>
    Public Class PopupContainerEdit
        Inherits PopupContainerEditBase

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPopupContainerEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Function GetPopupContent() As Control
            Return Properties.PopupControl
        End Function

        Protected Overrides Sub OnPopupClosed()
            Dim pc = Properties.PopupControl
            If pc IsNot Nothing Then pc.RaiseLeave()
        End Sub

        Protected Overrides Function FormatEditText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(value)
        End Function
    End Class

    ''' <summary>The panel that a PopupContainerEdit shows as its popup; hidden on its form until then.</summary>
    Public Class PopupContainerControl
        Inherits PanelControl

        Public Sub New()
            Visible = False
        End Sub

        Friend Sub RaiseLeave()
            OnLeave(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing AndAlso Not TypeOf Parent Is ToolStrip Then Visible = False
        End Sub
    End Class

    Public Class ConvertCheckValueEventArgs
        Inherits EventArgs
        Friend Sub New(value As Object, isGet As Boolean)
            Me.Value = value
            Me.IsGet = isGet
        End Sub
        Public Property Value As Object
        Public ReadOnly Property IsGet As Boolean
        Public ReadOnly Property IsSet As Boolean
            Get
                Return Not IsGet
            End Get
        End Property
    End Class

    Public Delegate Sub ConvertCheckValueEventHandler(sender As Object, e As ConvertCheckValueEventArgs)

    Friend Interface ISearchClient
        Sub ApplySearch(text As String)
    End Interface

    ''' <summary>A ListBoxControl on a WinForms ListBox.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A checked list over a data source; the check state of each row lives in its CheckMember field.</summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISearchClient, ISupportInitialize

        Private fDataSource As Object
        Private fValueMember As String = ""
        Private fDisplayMember As String = ""
        Private fCheckMember As String = ""
        Private fFilter As String = ""
        Private ReadOnly fChecked As New Dictionary(Of Object, Boolean)
        Private fFilling As Boolean

        Public Event ConvertCheckValue As ConvertCheckValueEventHandler

        Public Sub New()
            CheckOnClick = True
            IntegralHeight = False
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                fChecked.Clear()
                Rebuild()
            End Set
        End Property

        Public Shadows Property DisplayMember As String
            Get
                Return fDisplayMember
            End Get
            Set(value As String)
                fDisplayMember = If(value, "")
                MyBase.DisplayMember = fDisplayMember
                Rebuild()
            End Set
        End Property

        Public Shadows Property ValueMember As String
            Get
                Return fValueMember
            End Get
            Set(value As String)
                fValueMember = If(value, "")
            End Set
        End Property

        Public Property CheckMember As String
            Get
                Return fCheckMember
            End Get
            Set(value As String)
                fCheckMember = If(value, "")
                fChecked.Clear()
                Rebuild()
            End Set
        End Property

        Private Function RowText(item As Object) As String
            If fDisplayMember <> "" AndAlso item IsNot Nothing Then
                Dim v = DataHelper.GetField(item, fDisplayMember)
                Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", Convert.ToString(v))
            End If
            Return MyBase.GetItemText(item)
        End Function

        Private Function AllRows() As IList
            Dim l = DataHelper.GetList(fDataSource)
            If l Is Nothing Then Return New ArrayList()
            Return l
        End Function

        ''' <summary>The checked state of a row: its CheckMember field through ConvertCheckValue, else the kept state.</summary>
        Private Function RowChecked(row As Object) As Boolean
            If fCheckMember <> "" Then
                Dim v = DataHelper.GetField(row, fCheckMember)
                Dim e As New ConvertCheckValueEventArgs(v, True)
                RaiseEvent ConvertCheckValue(Me, e)
                v = e.Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
                If TypeOf v Is Boolean Then Return CBool(v)
                If TypeOf v Is CheckState Then Return CType(v, CheckState) = CheckState.Checked
                If DataHelper.IsNumber(v) Then Return Convert.ToDecimal(v) <> 0D
                Dim s = Convert.ToString(v).Trim()
                Return String.Equals(s, "True", StringComparison.OrdinalIgnoreCase) OrElse s = "1" OrElse s = "T"
            End If
            Dim b As Boolean
            Return fChecked.TryGetValue(row, b) AndAlso b
        End Function

        Private Sub StoreChecked(row As Object, value As Boolean)
            fChecked(row) = value
            If fCheckMember = "" Then Return
            Dim e As New ConvertCheckValueEventArgs(value, False)
            RaiseEvent ConvertCheckValue(Me, e)
            Dim v = e.Value
            Try
                Dim drv = TryCast(row, DataRowView)
                If drv IsNot Nothing Then
                    Dim col = drv.Row.Table.Columns(fCheckMember)
                    If col Is Nothing Then Return
                    If col.DataType Is GetType(Boolean) AndAlso Not TypeOf v Is Boolean Then
                        v = (Convert.ToString(v) = "T" OrElse String.Equals(Convert.ToString(v), "True", StringComparison.OrdinalIgnoreCase))
                    ElseIf DataHelper.IsNumberType(col.DataType) AndAlso TypeOf v Is Boolean Then
                        v = If(CBool(v), 1, 0)
                    End If
                    drv.Row(fCheckMember) = v
                Else
                    Dim pd = TypeDescriptor.GetProperties(row).Find(fCheckMember, True)
                    If pd IsNot Nothing AndAlso Not pd.IsReadOnly Then pd.SetValue(row, v)
                End If
            Catch
            End Try
        End Sub

        ''' <summary>Fills the list with the rows that match the search text.</summary>
        Private Sub Rebuild()
            If fDataSource Is Nothing Then Return
            fFilling = True
            Try
                BeginUpdate()
                Items.Clear()
                For Each r In AllRows()
                    If fFilter <> "" AndAlso RowText(r).IndexOf(fFilter, StringComparison.CurrentCultureIgnoreCase) < 0 Then Continue For
                    Items.Add(r, RowChecked(r))
                Next
                EndUpdate()
            Finally
                fFilling = False
            End Try
        End Sub

        Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            If fFilling OrElse fDataSource Is Nothing Then Return
            If ice.Index >= 0 AndAlso ice.Index < Items.Count Then StoreChecked(Items(ice.Index), ice.NewValue = CheckState.Checked)
        End Sub

        Public Sub CheckAll()
            For i = 0 To Items.Count - 1
                SetItemChecked(i, True)
            Next
        End Sub

        Public Sub UnCheckAll()
            For i = 0 To Items.Count - 1
                SetItemChecked(i, False)
            Next
        End Sub

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetItemValue(index As Integer) As Object
            If index < 0 OrElse index >= Items.Count Then Return Nothing
            Dim it = Items(index)
            If fValueMember = "" Then Return it
            Return DataHelper.GetField(it, fValueMember)
        End Function

        Private Sub ApplySearch(text As String) Implements ISearchClient.ApplySearch
            fFilter = If(text, "").Trim()
            Rebuild()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A search box that filters its Client (a CheckedListBoxControl here) as the user types.</summary>
    Public Class SearchControl
        Inherits ButtonEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemSearchControl()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSearchControl
            Get
                Return CType(MyBase.Properties, RepositoryItemSearchControl)
            End Get
        End Property

        Public Property Client As Object
            Get
                Return Properties.Client
            End Get
            Set(value As Object)
                Properties.Client = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            ApplyToClient(Text)
        End Sub

        Private Sub ApplyToClient(text As String)
            ' Only a client that implements ISearchClient, which here means a
            ' CheckedListBoxControl, is filtered. Any other Client, such as a grid, is left as it
            ' is, although the DevExpress SearchControl also filters grids and similar controls.
            Dim c = TryCast(Properties.Client, ISearchClient)
            If c IsNot Nothing Then c.ApplySearch(text)
        End Sub

        Public Sub ClearFilter()
            EditValue = Nothing
            ApplyToClient("")
        End Sub

    End Class

End Namespace

Namespace DevExpress.XtraEditors.Popup

    Partial Public Class LookUpCustomDrawCellArgs
        Inherits EventArgs
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property Column As LookUpColumnInfo
        Public Property DisplayText As String
        Public ReadOnly Property IsRowSelected As Boolean
    End Class

    Public Delegate Sub LookUpCustomDrawCellEventHandler(sender As Object, e As LookUpCustomDrawCellArgs)

End Namespace
