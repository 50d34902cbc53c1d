' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: text, button, spin, date, check and radio editors), written from this program's calls.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>A text editor hosting a TextBox (or, in derived editors, another WinForms control).</summary>
    Public Class TextEdit
        Inherits BaseEdit
        Protected ReadOnly fInner As Control
        Private fButtonsPanel As Panel

        Public Sub New()
            fInner = CreateInner()
            HookInner(fInner)
            AddHandler fInner.TextChanged, AddressOf InnerTextChanged
            OnPropertiesChanged()
        End Sub

        Protected Overridable Function CreateInner() As Control
            Return New TextBox() With {.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        End Function

        Protected Overrides ReadOnly Property CanDisplay As Boolean
            Get
                Return fInner IsNot Nothing
            End Get
        End Property

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        ''' <summary>The hosted TextBox, when the editor has one.</summary>
        Protected ReadOnly Property Box As TextBoxBase
            Get
                Return TryCast(fInner, TextBoxBase)
            End Get
        End Property

        Private Sub InnerTextChanged(sender As Object, e As EventArgs)
            If Not fUpdatingDisplay AndAlso Box IsNot Nothing Then SetEditValueFromUser(ParseEditText(fInner.Text))
            OnTextChanged(e)
        End Sub

        ''' <summary>Turns typed text into the value (numbers for a numeric mask).</summary>
        Protected Overridable Function ParseEditText(text As String) As Object
            If Properties.NumericMask() IsNot Nothing Then
                If text.Trim() = "" Then Return Nothing
                Dim d As Decimal
                If RepositoryItemTextEdit.TryParseNumber(text, d) Then Return d
            End If
            Return text
        End Function

        ''' <summary>The text shown for a value while editing.</summary>
        Protected Overridable Function FormatEditText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Dim m = Properties.NumericMask()
            If m IsNot Nothing AndAlso DataHelper.IsNumber(value) Then
                Try
                    Return Convert.ToDecimal(value).ToString(m, CultureInfo.CurrentCulture)
                Catch
                End Try
            End If
            If Not TypeOf value Is String Then
                Dim s = Properties.FormatWithDisplayFormat(value)
                If s IsNot Nothing Then Return s
            End If
            Return Convert.ToString(value)
        End Function

        Protected Overrides Sub UpdateDisplay()
            If Box IsNot Nothing Then
                Box.Text = FormatEditText(EditValue)
                OnTextChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            If Box IsNot Nothing Then Return Box.Text
            Return MyBase.GetDisplayTextCore()
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            If Box IsNot Nothing Then
                If Box.Text = value AndAlso EditValue IsNot Nothing Then Return
                SetEditValueCore(ParseEditText(If(value, "")))
            Else
                MyBase.SetTextCore(value)
            End If
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(fInner, TextBox)
            If tb IsNot Nothing Then
                Dim p = Properties
                tb.ReadOnly = p.ReadOnly
                ' A MaxLength of 0 or less becomes 32767, the WinForms TextBox default, so typing
                ' stops at 32767 characters, whereas in DevExpress a MaxLength of 0 means no
                ' limit.
                tb.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
                If p.PasswordChar <> ChrW(0) Then tb.PasswordChar = p.PasswordChar
            End If
            Dim be = TryCast(Properties, RepositoryItemButtonEdit)
            If be IsNot Nothing Then BuildButtons(be)
            MyBase.OnPropertiesChanged()
        End Sub

        ''' <summary>Whether a button of this kind is drawn by the hosted control itself (dropdown arrows).</summary>
        Protected Overridable Function OwnsButton(b As EditorButton) As Boolean
            Return False
        End Function

        ''' <summary>Shows the editor's buttons as small WinForms buttons at the right edge.</summary>
        Private Sub BuildButtons(p As RepositoryItemButtonEdit)
            Dim shown = p.Buttons.Where(Function(b) b.Visible AndAlso Not OwnsButton(b)).ToList()
            If shown.Count = 0 AndAlso fButtonsPanel Is Nothing Then Return
            If fButtonsPanel Is Nothing Then
                fButtonsPanel = New Panel() With {.Dock = DockStyle.Right, .Width = 0}
                Controls.Add(fButtonsPanel)
            End If
            fButtonsPanel.Controls.Clear()
            Dim w = 0
            For Each b In shown
                Dim btn As New Button() With {.Text = b.GlyphText(), .Dock = DockStyle.Left, .Width = If(b.Width > 0, b.Width, 22),
                    .Enabled = b.Enabled, .Tag = b, .FlatStyle = FlatStyle.System, .TabStop = False}
                If b.Image IsNot Nothing Then btn.Image = b.Image : btn.Text = ""
                AddHandler btn.Click, Sub(s, e) PerformButtonClick(CType(CType(s, Button).Tag, EditorButton))
                fButtonsPanel.Controls.Add(btn)
                btn.BringToFront()
                w += btn.Width
            Next
            fButtonsPanel.Width = w
            fButtonsPanel.Visible = w > 0
        End Sub

        ''' <summary>Raises the item's ButtonClick for a button (as a user click does).</summary>
        Friend Overridable Sub PerformButtonClick(button As EditorButton)
            Dim be = TryCast(Properties, RepositoryItemButtonEdit)
            Dim e As New ButtonPressedEventArgs(button)
            If be IsNot Nothing Then be.RaiseButtonClick(Me, e)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return Properties.ReadOnly
            End Get
            Set(value As Boolean)
                Properties.ReadOnly = value
            End Set
        End Property

        Public Overrides Sub SelectAll()
            If Box IsNot Nothing Then Box.SelectAll()
            Dim cb = TryCast(fInner, ComboBox)
            If cb IsNot Nothing Then cb.SelectAll()
        End Sub

        Public Property SelectionStart As Integer
            Get
                If Box IsNot Nothing Then Return Box.SelectionStart
                Return 0
            End Get
            Set(value As Integer)
                If Box IsNot Nothing Then Box.SelectionStart = Math.Max(0, Math.Min(value, Box.TextLength))
            End Set
        End Property

        Public Sub ScrollToCaret()
            If Box IsNot Nothing Then Box.ScrollToCaret()
        End Sub

        Public Sub Copy()
            If Box IsNot Nothing Then Box.Copy()
        End Sub

        Public Sub Paste()
            If Box IsNot Nothing Then Box.Paste()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Protected Overrides Function CreateInner() As Control
            Return New TextBox() With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True,
                .WordWrap = True, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property

        Protected Friend Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(fInner, TextBox)
            Dim p = TryCast(MyBase.Properties, RepositoryItemMemoEdit)
            If tb IsNot Nothing AndAlso p IsNot Nothing Then
                tb.ScrollBars = p.ScrollBars
            End If
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    Public Class ButtonEdit
        Inherits TextEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Friend Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(fInner, TextBox)
            If tb IsNot Nothing AndAlso TypeOf MyBase.Properties Is RepositoryItemButtonEdit Then
                Dim st = CType(MyBase.Properties, RepositoryItemButtonEdit).TextEditStyle
                tb.Visible = st <> TextEditStyles.HideTextEditor
                If st = TextEditStyles.DisableTextEditor Then tb.ReadOnly = True
            End If
            MyBase.OnPropertiesChanged()
            If tb IsNot Nothing AndAlso CType(MyBase.Properties, RepositoryItemButtonEdit).TextEditStyle = TextEditStyles.DisableTextEditor Then tb.ReadOnly = True
        End Sub
    End Class

    ''' <summary>Base of editors with a dropdown.</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPopupBase()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Protected Overrides Function OwnsButton(b As EditorButton) As Boolean
            Return b.Kind = ButtonPredefines.Combo
        End Function

        Friend Overrides Sub ShowPopup()
            Dim cb = TryCast(fInner, ComboBox)
            If cb IsNot Nothing AndAlso cb.IsHandleCreated Then cb.DroppedDown = True
        End Sub

        Friend Overrides Sub ClosePopup()
            Dim cb = TryCast(fInner, ComboBox)
            If cb IsNot Nothing AndAlso cb.IsHandleCreated Then cb.DroppedDown = False
        End Sub

    End Class

    ''' <summary>A SpinEdit: EditValue and Value are Decimal; hosts a NumericUpDown.</summary>
    Public Class SpinEdit
        Inherits ButtonEdit

        Public Sub New()
            MyBase.New()
            SetEditValueCore(0D)
            IsModified = False
        End Sub

        Protected Overrides Function CreateInner() As Control
            Dim n As New NumericUpDown() With {.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .Minimum = -1000000000000D,
                .Maximum = 1000000000000D, .TextAlign = HorizontalAlignment.Right}
            ' Mono docks the text box before its spinner, so it fills the whole box and right-aligned text sits under the spinner.
            n.Controls.OfType(Of TextBox)().First().BringToFront()
            AddHandler n.ValueChanged, AddressOf SpinValueChanged
            Return n
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemSpinEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return CType(fInner, NumericUpDown)
            End Get
        End Property

        Protected Overrides Function OwnsButton(b As EditorButton) As Boolean
            ' Ellipsis buttons are hidden here along with the spin arrows and dropdown buttons,
            ' whereas a DevExpress SpinEdit draws Ellipsis buttons added to its Buttons
            ' collection.
            Return b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.Down OrElse b.Kind = ButtonPredefines.Ellipsis
        End Function

        Private Sub SpinValueChanged(sender As Object, e As EventArgs)
            If fUpdatingDisplay Then Return
            Dim v = Spin.Value
            SetEditValueFromUser(Properties.Clamp(v))
        End Sub

        Public Property Value As Decimal
            Get
                Return ToDecimal(EditValue)
            End Get
            Set(v As Decimal)
                EditValue = v
            End Set
        End Property

        Friend Shared Function ToDecimal(o As Object) As Decimal
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return 0D
            If TypeOf o Is Decimal Then Return CDec(o)
            Dim d As Decimal
            If TypeOf o Is String Then
                If RepositoryItemTextEdit.TryParseNumber(CStr(o), d) Then Return d
                Return 0D
            End If
            Try
                Return Convert.ToDecimal(o)
            Catch
                Return 0D
            End Try
        End Function

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                If value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Not TypeOf value Is Decimal Then value = ToDecimal(value)
                MyBase.EditValue = value
            End Set
        End Property

        Protected Overrides Function GetDisplayTextCore() As String
            If fInner Is Nothing Then Return ""
            Return Spin.Text
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            EditValue = ToDecimal(value)
        End Sub

        Private Function DecimalsFor(v As Decimal) As Integer
            Dim m = Properties.NumericMask()
            If m IsNot Nothing Then Return RepositoryItemTextEdit.MaskDecimals(m)
            Dim bits = Decimal.GetBits(v)
            Dim scale = (bits(3) >> 16) And &HFF
            Return Math.Min(scale, 6)
        End Function

        Protected Overrides Sub UpdateDisplay()
            Dim v = Value
            Dim p = Properties
            Spin.DecimalPlaces = DecimalsFor(v)
            Dim m = p.NumericMask()
            Spin.ThousandsSeparator = m IsNot Nothing AndAlso ("cCnN".IndexOf(m(0)) >= 0 OrElse m.Contains(","))
            Spin.Increment = If(p.Increment > 0, p.Increment, 1D)
            If v < Spin.Minimum Then v = Spin.Minimum
            If v > Spin.Maximum Then v = Spin.Maximum
            Spin.Value = v
            OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            Dim p = TryCast(MyBase.Properties, RepositoryItemSpinEdit)
            If p IsNot Nothing AndAlso fInner IsNot Nothing Then
                fUpdatingDisplay = True
                Try
                    Spin.ReadOnly = p.ReadOnly
                    Spin.InterceptArrowKeys = Not p.ReadOnly
                    ' In DevExpress, MinValue and MaxValue both 0 means no range. Here the spinner
                    ' falls back to ±1,000,000,000,000, and UpdateDisplay shows any value beyond
                    ' that as the nearest limit while EditValue keeps the real value.
                    If p.MinValue = 0D AndAlso p.MaxValue = 0D Then
                        Spin.Minimum = -1000000000000D : Spin.Maximum = 1000000000000D
                    Else
                        Spin.Minimum = Math.Min(p.MinValue, p.MaxValue)
                        Spin.Maximum = Math.Max(p.MinValue, p.MaxValue)
                    End If
                Finally
                    fUpdatingDisplay = False
                End Try
            End If
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>A DateEdit: EditValue is a Date or Nothing; hosts a DateTimePicker.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateInner() As Control
            Dim d As New DateTimePicker() With {.Format = DateTimePickerFormat.Custom, .CustomFormat = " "}
            AddHandler d.ValueChanged, AddressOf PickerValueChanged
            Return d
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemDateEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Protected ReadOnly Property Picker As DateTimePicker
            Get
                Return CType(fInner, DateTimePicker)
            End Get
        End Property

        Protected Overridable Function PickerFormat() As String
            Dim f = Properties.DisplayFormatString()
            If String.IsNullOrEmpty(f) OrElse f.Length = 1 Then
                Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            Return f
        End Function

        Protected Overridable Function TakeValue(v As Date) As Object
            Return v.Date
        End Function

        Private Sub PickerValueChanged(sender As Object, e As EventArgs)
            If Not TakesUserChange() Then Return
            SetEditValueFromUser(TakeValue(Picker.Value))
            RefreshDisplay()
        End Sub

        Protected Overrides Sub UpdateDisplay()
            Dim d = ReadDate(EditValue)
            ' Dates outside the range the WinForms picker accepts are shown as the nearest limit,
            ' while EditValue keeps the real date; DevExpress's DateEdit has no such display
            ' limit.
            If d < DateTimePicker.MinimumDateTime Then d = DateTimePicker.MinimumDateTime
            If d > DateTimePicker.MaximumDateTime Then d = DateTimePicker.MaximumDateTime
            ShowInPicker(Picker, d, PickerFormat())
            OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary> The value as a Date when it is one or a text that reads as one; Nothing otherwise.</summary>
        Friend Shared Function ReadDate(v As Object) As Date?
            Dim d As Date
            If TypeOf v Is String AndAlso Date.TryParse(CStr(v), d) Then Return d
            If TypeOf v Is Date Then Return CDate(v)
            Return Nothing
        End Function

        ''' <summary> Shows the date in the picker with the format; a blank picker when there is none.</summary>
        Friend Shared Sub ShowInPicker(p As DateTimePicker, d As Date?, format As String)
            If d.HasValue Then
                p.CustomFormat = format
                p.Value = d.Value
            Else
                p.CustomFormat = " "
            End If
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            If TypeOf EditValue Is Date Then Return CDate(EditValue).ToString(PickerFormat())
            Return ""
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            EditValue = DateEdit.ReadDate(value)
        End Sub

        ''' <summary>The value as a Date (DateTime.MinValue when empty).</summary>
        Public Property DateTime As Date
            Get
                Dim v = EditValue
                If TypeOf v Is Date Then Return CDate(v)
                If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
                    Dim d As Date
                    If Date.TryParse(Convert.ToString(v), d) Then Return d
                End If
                Return Date.MinValue
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        ''' <summary>The date part of the value (net48 has no DateOnly type, so a Date at midnight).</summary>
        Public Property DateOnly As Date
            Get
                Return DateTime.Date
            End Get
            Set(value As Date)
                EditValue = value.Date
            End Set
        End Property

        Protected Friend Overrides Sub OnPropertiesChanged()
            ' ReadOnly is mapped to Enabled = False, so the picker greys out and cannot take
            ' focus, unlike a read-only DevExpress DateEdit, which stays enabled and only blocks
            ' changes.
            If fInner IsNot Nothing Then Picker.Enabled = Not Properties.ReadOnly
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>A TimeEdit: EditValue is a Date whose time part is edited; hosts an up-down DateTimePicker.</summary>
    Public Class TimeEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateInner() As Control
            Dim d As New DateTimePicker() With {.Format = DateTimePickerFormat.Custom, .CustomFormat = " ", .ShowUpDown = True}
            AddHandler d.ValueChanged, AddressOf PickerValueChanged
            Return d
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTimeEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTimeEdit)
            End Get
        End Property

        Private ReadOnly Property Picker As DateTimePicker
            Get
                Return CType(fInner, DateTimePicker)
            End Get
        End Property

        Protected Overrides Function OwnsButton(b As EditorButton) As Boolean
            Return b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.Down
        End Function

        Private Function PickerFormat() As String
            Dim f = Properties.DisplayFormatString()
            If String.IsNullOrEmpty(f) Then f = Properties.MaskSettings.MaskExpression
            If String.IsNullOrEmpty(f) Then f = Properties.Mask.EditMask
            If String.IsNullOrEmpty(f) OrElse f.Length = 1 Then Return CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
            Return f
        End Function

        Private Sub PickerValueChanged(sender As Object, e As EventArgs)
            If Not TakesUserChange() Then Return
            SetEditValueFromUser(Picker.Value)
            RefreshDisplay()
        End Sub

        Protected Overrides Sub UpdateDisplay()
            Dim v = EditValue
            If TypeOf v Is TimeSpan Then v = Date.Today.Add(CType(v, TimeSpan))
            Dim d = DateEdit.ReadDate(v)
            If d < DateTimePicker.MinimumDateTime Then d = Date.Today.Add(d.Value.TimeOfDay)
            DateEdit.ShowInPicker(Picker, d, PickerFormat())
            OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            If TypeOf EditValue Is Date Then Return CDate(EditValue).ToString(PickerFormat())
            Return ""
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            EditValue = DateEdit.ReadDate(value)
        End Sub
    End Class

    ''' <summary>A CheckEdit hosting a CheckBox; EditValue follows ValueChecked/ValueUnchecked/ValueGrayed.</summary>
    Public Class CheckEdit
        Inherits BaseEdit
        Private ReadOnly fBox As CheckBox
        Private fLastState As CheckState = CheckState.Unchecked

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            fBox = New CheckBox() With {.AutoCheck = False, .AutoSize = False}
            HookInner(fBox)
            AddHandler fBox.Click, AddressOf BoxClicked
            SetEditValueCore(Properties.ValueUnchecked)
            IsModified = False
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCheckEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(75, 19)
            End Get
        End Property

        Private Sub BoxClicked(sender As Object, e As EventArgs)
            If Properties.ReadOnly OrElse Not Enabled Then Return
            Dim nextState As CheckState
            Select Case CheckState
                Case CheckState.Unchecked : nextState = CheckState.Checked
                Case CheckState.Checked : nextState = If(Properties.AllowGrayed, CheckState.Indeterminate, CheckState.Unchecked)
                Case Else : nextState = CheckState.Unchecked
            End Select
            SetEditValueFromUser(Properties.GetValueByCheckState(nextState))
            RefreshDisplay()
        End Sub

        Public Property CheckState As CheckState
            Get
                Return Properties.GetCheckStateByValue(EditValue)
            End Get
            Set(value As CheckState)
                EditValue = Properties.GetValueByCheckState(value)
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return CheckState = CheckState.Checked
            End Get
            Set(value As Boolean)
                CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim st = CheckState
            If st <> fLastState Then
                fLastState = st
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If fBox Is Nothing Then Return
            fBox.CheckState = CheckState
            fBox.Text = Properties.Caption
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If fBox IsNot Nothing Then
                fLastState = CheckState
            End If
            MyBase.OnPropertiesChanged()
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            Return Properties.Caption
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            Properties.Caption = value
        End Sub
    End Class

    Public Enum RadioGroupItemsLayout
        [Default]
        Flow
        Row
    End Enum

    ''' <summary>A RadioGroup: one RadioButton per item of Properties.Items; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit
        Private ReadOnly fPanel As TableLayoutPanel
        Private ReadOnly fButtons As New List(Of RadioButton)
        Private fLastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            fPanel = New TableLayoutPanel() With {.Margin = Padding.Empty, .Padding = Padding.Empty}
            HookInner(fPanel)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemRadioGroup()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property

        Protected Friend Overrides Sub OnPropertiesChanged()
            If fPanel Is Nothing Then Return
            Dim items = Properties.Items
            fPanel.SuspendLayout()
            fPanel.Controls.Clear()
            fButtons.Clear()
            Dim n = items.Count
            Dim cols = Properties.Columns
            If cols <= 0 Then cols = If(Properties.ItemsLayout = RadioGroupItemsLayout.Flow OrElse Properties.ItemsLayout = RadioGroupItemsLayout.Row, Math.Max(n, 1), 1)
            cols = Math.Max(1, Math.Min(cols, Math.Max(n, 1)))
            Dim rows = Math.Max(1, CInt(Math.Ceiling(n / cols)))
            fPanel.ColumnStyles.Clear()
            fPanel.RowStyles.Clear()
            fPanel.ColumnCount = cols
            fPanel.RowCount = rows
            For c = 0 To cols - 1
                fPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / cols))
            Next
            For r = 0 To rows - 1
                fPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / rows))
            Next
            For i = 0 To n - 1
                Dim it = items(i)
                Dim rb As New RadioButton() With {.Text = it.Description, .AutoCheck = False, .Enabled = it.Enabled, .Visible = it.Visible,
                    .Dock = DockStyle.Fill, .Tag = i, .Margin = New Padding(2, 0, 2, 0)}
                AddHandler rb.Click, AddressOf RadioClicked
                AddHandler rb.KeyDown, Sub(s, e) OnKeyDown(e)
                fButtons.Add(rb)
                fPanel.Controls.Add(rb, i Mod cols, i \ cols)
            Next
            fPanel.ResumeLayout()
            MyBase.OnPropertiesChanged()
        End Sub

        Private Sub RadioClicked(sender As Object, e As EventArgs)
            If Properties.ReadOnly Then Return
            Dim i = CInt(CType(sender, RadioButton).Tag)
            SelectedIndex = i
            OnClick(e)
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If fPanel Is Nothing Then Return
            Dim idx = SelectedIndex
            For i = 0 To fButtons.Count - 1
                fButtons(i).Checked = (i = idx)
            Next
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return Properties.Items.GetItemIndexByValue(EditValue)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.Items(value).Value
                End If
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim idx = SelectedIndex
            If idx <> fLastIndex Then
                fLastIndex = idx
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Function GetDisplayTextCore() As String
            Return Properties.GetDisplayText(EditValue)
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            MyBase.SetTextCore(value)
        End Sub
    End Class

    ''' <summary>A ComboBoxEdit hosting a ComboBox; EditValue is the chosen item (or the typed text).</summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Private fLastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Protected Overrides Function CreateInner() As Control
            Dim cb As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDown, .FlatStyle = FlatStyle.Standard}
            AddHandler cb.SelectedIndexChanged, AddressOf ComboIndexChanged
            Return cb
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemComboBox()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Private ReadOnly Property Combo As ComboBox
            Get
                Return CType(fInner, ComboBox)
            End Get
        End Property

        Private Sub ComboIndexChanged(sender As Object, e As EventArgs)
            If Not TakesUserChange() Then Return
            Dim i = Combo.SelectedIndex
            If i >= 0 AndAlso i < Properties.Items.Count Then SetEditValueFromUser(Properties.Items(i))
        End Sub

        Protected Overrides Function ParseEditText(text As String) As Object
            If Combo.SelectedIndex >= 0 AndAlso Combo.SelectedIndex < Properties.Items.Count AndAlso
               Convert.ToString(Properties.Items(Combo.SelectedIndex)) = text Then Return Properties.Items(Combo.SelectedIndex)
            Return text
        End Function

        Protected Overrides Sub UpdateDisplay()
            Dim idx = IndexOfValue(EditValue)
            If idx >= 0 Then
                Combo.SelectedIndex = idx
            Else
                Combo.SelectedIndex = -1
                If Combo.DropDownStyle <> ComboBoxStyle.DropDownList Then Combo.Text = If(EditValue Is Nothing OrElse TypeOf EditValue Is DBNull, "", Convert.ToString(EditValue))
            End If
            OnTextChanged(EventArgs.Empty)
        End Sub

        Private Function IndexOfValue(v As Object) As Integer
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return -1
            Dim items = Properties.Items
            For i = 0 To items.Count - 1
                If Object.Equals(items(i), v) Then Return i
            Next
            For i = 0 To items.Count - 1
                If Convert.ToString(items(i)) = Convert.ToString(v) Then Return i
            Next
            Return -1
        End Function

        Protected Friend Overrides Sub OnPropertiesChanged()
            If fInner IsNot Nothing Then
                Dim p = Properties
                fUpdatingDisplay = True
                Try
                    Combo.BeginUpdate()
                    Combo.Items.Clear()
                    For Each it In p.Items
                        Combo.Items.Add(If(it, ""))
                    Next
                    Combo.EndUpdate()
                    Combo.DropDownStyle = If(p.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                    Combo.MaxDropDownItems = Math.Max(1, p.DropDownRows)
                    ' ReadOnly disables the whole ComboBox, so it greys out and cannot be focused
                    ' or have its text selected, unlike a read-only DevExpress ComboBoxEdit, which
                    ' stays enabled and only blocks changes.
                    Combo.Enabled = Not p.ReadOnly
                Finally
                    fUpdatingDisplay = False
                End Try
            End If
            MyBase.OnPropertiesChanged()
        End Sub

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim idx = IndexOfValue(EditValue)
            If idx <> fLastIndex Then
                fLastIndex = idx
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return IndexOfValue(EditValue)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.Items(value)
                End If
            End Set
        End Property

        Protected Overrides Function GetDisplayTextCore() As String
            If fInner Is Nothing Then Return ""
            Return Combo.Text
        End Function

        Protected Overrides Sub SetTextCore(value As String)
            Dim idx = IndexOfValue(value)
            If idx >= 0 Then EditValue = Properties.Items(idx) Else EditValue = value
        End Sub
    End Class

End Namespace
