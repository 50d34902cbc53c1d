' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors core: XtraForm, XtraUserControl, BaseEdit, RepositoryItem), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Partial Public Class FormIconOptions
        Private ReadOnly fForm As Form
        Private fImage As Image
        Friend Sub New(form As Form)
            fForm = form
        End Sub
        Public Property Image As Image
            Get
                Return fImage
            End Get
            Set(value As Image)
                fImage = value
                Try
                    Dim bmp = TryCast(value, Bitmap)
                    ' Only a Bitmap becomes the window icon in this stub. Any other Image is just
                    ' stored, and a failure while making the icon is swallowed, which leaves the
                    ' old icon in place. DevExpress shows the assigned image as the form icon.
                    If bmp IsNot Nothing Then fForm.Icon = Icon.FromHandle(bmp.GetHicon())
                Catch
                End Try
            End Set
        End Property
        Public Property LargeImage As Image
    End Class

    Partial Public Class XtraForm
        Inherits Form
        Private fIconOptions As FormIconOptions
        Public ReadOnly Property IconOptions As FormIconOptions
            Get
                If fIconOptions Is Nothing Then fIconOptions = New FormIconOptions(Me)
                Return fIconOptions
            End Get
        End Property
        ''' <summary>
        ''' This property is only stored in this stub, and no border effect is drawn around the
        ''' form, unlike DevExpress.
        ''' </summary>
        Public Property FormBorderEffect As FormBorderEffect

        Private fDialogDepth As Integer
        Private fDisposeDeferred As Boolean

        ''' <summary>Shows the form modally. A form that disposes itself while its dialog runs (from Load, Shown or
        ''' FormClosing, as Windows allows) is disposed when the dialog has ended: Mono's modal loop still needs it.</summary>
        Public Shadows Function ShowDialog() As DialogResult
            Return ShowDialog(Nothing)
        End Function

        Public Shadows Function ShowDialog(owner As IWin32Window) As DialogResult
            fDialogDepth += 1
            Try
                Return If(owner Is Nothing, MyBase.ShowDialog(), MyBase.ShowDialog(owner))
            Finally
                fDialogDepth -= 1
                If fDialogDepth = 0 AndAlso fDisposeDeferred Then
                    fDisposeDeferred = False
                    Dispose()
                End If
            End Try
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso fDialogDepth > 0 Then
                fDisposeDeferred = True
                Return
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Partial Public Class XtraUserControl
        Inherits UserControl
    End Class

    Public Enum FormBorderEffect
        [Default]
        Shadow
    End Enum

    ''' <summary>Base of all editors: a plain Control that hosts the real WinForms editor inside it.</summary>
    <DefaultEvent("EditValueChanged"), DefaultProperty("EditValue")>
    Partial Public Class BaseEdit
        Inherits Control
        Implements ISupportInitialize

        Private fProperties As RepositoryItem
        Private fEditValue As Object
        ''' <summary>True while the editor's own control pushes a user change into EditValue.</summary>
        Protected fFromUser As Boolean
        ''' <summary>True while EditValue is pushed into the inner control.</summary>
        Protected fUpdatingDisplay As Boolean

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            fProperties = CreateRepositoryItem()
            fProperties.AttachOwner(Me)
        End Sub

        Protected Overridable Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItem()
        End Function

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 20)
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return fProperties
            End Get
        End Property

        ''' <summary>Makes this editor use the given repository item (in-place editors of grids and bars).</summary>
        Friend Sub UseProperties(item As RepositoryItem)
            If item Is Nothing OrElse item Is fProperties Then Return
            fProperties.DetachOwner(Me)
            fProperties = item
            item.AttachOwner(Me)
            OnPropertiesChanged()
        End Sub

        Public Overridable ReadOnly Property EditorTypeName As String
            Get
                Return [GetType]().Name
            End Get
        End Property

        <Bindable(True), DefaultValue(CStr(Nothing))>
        Public Overridable Property EditValue As Object
            Get
                Return fEditValue
            End Get
            Set(value As Object)
                SetEditValueCore(value)
            End Set
        End Property

        Friend Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing AndAlso b Is Nothing Then Return True
            If a Is Nothing OrElse b Is Nothing Then Return False
            If a.GetType() IsNot b.GetType() Then Return False
            Return a.Equals(b)
        End Function

        Protected Sub SetEditValueCore(value As Object)
            If SameValue(fEditValue, value) Then
                If Not fFromUser Then RefreshDisplay()
                Return
            End If
            Dim ce As New ChangingEventArgs(fEditValue, value)
            OnEditValueChanging(ce)
            If ce.Cancel Then
                RefreshDisplay()
                Return
            End If
            fEditValue = ce.NewValue
            If Not fFromUser Then RefreshDisplay()
            IsModified = True
            OnEditValueChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Called by the inner control when the user changed the value.</summary>
        Protected Sub SetEditValueFromUser(value As Object)
            If fUpdatingDisplay Then Return
            fFromUser = True
            Try
                SetEditValueCore(value)
            Finally
                fFromUser = False
            End Try
        End Sub

        ''' <summary>Whether a change the user made in the inner control may be taken: not while the display is being
        ''' updated, nor on a read-only editor (whose display is put back).</summary>
        Protected Function TakesUserChange() As Boolean
            If fUpdatingDisplay Then Return False
            If Properties.ReadOnly Then
                RefreshDisplay()
                Return False
            End If
            Return True
        End Function

        ''' <summary>False until the hosted control exists (WinForms calls some overrides from its own constructor).</summary>
        Protected Overridable ReadOnly Property CanDisplay As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Sub RefreshDisplay()
            If fUpdatingDisplay OrElse fProperties Is Nothing OrElse Not CanDisplay Then Return
            fUpdatingDisplay = True
            Try
                UpdateDisplay()
            Finally
                fUpdatingDisplay = False
            End Try
        End Sub

        ''' <summary>Shows the current EditValue in the inner control.</summary>
        Protected Overridable Sub UpdateDisplay()
            Invalidate()
        End Sub

        ''' <summary>Called when a property of the repository item changed (data source, items, read-only...).</summary>
        Protected Friend Overridable Sub OnPropertiesChanged()
            RefreshDisplay()
        End Sub

        Protected Overridable Sub OnEditValueChanging(e As ChangingEventArgs)
            RaiseEvent EditValueChanging(Me, e)
            If Not e.Cancel Then fProperties.RaiseEditValueChanging(Me, e)
        End Sub

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
            fProperties.RaiseEditValueChanged(Me, e)
        End Sub

        <Browsable(False)>
        Public Property IsModified As Boolean

        ''' <summary>
        ''' ErrorText and the two tooltip properties are only stored in this stub, so no error icon
        ''' or tooltip appears. DevExpress shows an error icon beside the editor when ErrorText is
        ''' set, and shows ToolTip on hover.
        ''' </summary>
        Public Property ErrorText As String
        Public Property ToolTip As String
        Public Property ToolTipTitle As String
        Public Property MenuManager As Object

        ''' <summary>The text shown for the current value.</summary>
        Public Overrides Property Text As String
            Get
                If fProperties Is Nothing Then Return ""
                Return GetDisplayTextCore()
            End Get
            Set(value As String)
                If fProperties Is Nothing Then Return
                SetTextCore(value)
            End Set
        End Property

        ''' <summary>The text for Text (the WinForms constructor may ask before this editor is built: Text guards that).</summary>
        Protected Overridable Function GetDisplayTextCore() As String
            Return fProperties.GetDisplayText(fEditValue)
        End Function

        Protected Overridable Sub SetTextCore(value As String)
            EditValue = value
        End Sub

        Public Overridable Sub SelectAll()
        End Sub

        Friend Overridable Sub ClosePopup()
        End Sub

        Friend Overridable Sub ShowPopup()
        End Sub

        ''' <summary>Forwards the keyboard and mouse events of the hosted control to this editor.</summary>
        Protected Sub HookInner(c As Control)
            c.Dock = DockStyle.Fill
            AddHandler c.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler c.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler c.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler c.Click, Sub(s, e) OnClick(e)
            AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler c.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler c.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler c.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler c.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(e)
            AddHandler c.MouseMove, Sub(s, e) OnMouseMove(e)
            Controls.Add(c)
        End Sub

        Protected Overridable ReadOnly Property InnerControl As Control
            Get
                If Controls.Count > 0 Then Return Controls(0)
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Dim c = InnerControl
            If c IsNot Nothing AndAlso c.CanFocus Then c.Focus()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            RefreshDisplay()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            fProperties.RaiseMouseDown(Me, e)
        End Sub

        ''' <summary>Filled in by the file that knows AppearanceObject: applies Properties.Appearance.</summary>
        Partial Private Sub ApplyLooks()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyLooks()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            For Each c As Control In Controls
                c.Font = Font
            Next
        End Sub

        Friend Sub ApplyColors(back As Color, fore As Color)
            For Each c As Control In Controls
                Try
                    If Not back.IsEmpty AndAlso Not (back.A < 255 AndAlso TypeOf c Is TextBoxBase) Then c.BackColor = back
                    If Not fore.IsEmpty Then c.ForeColor = fore
                Catch ex As ArgumentException
                End Try
            Next
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            ApplyColors(BackColor, Color.Empty)
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            ApplyColors(Color.Empty, ForeColor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso fProperties IsNot Nothing Then fProperties.DetachOwner(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(oldValue As Object, newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
    End Class

    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor; shared by the standalone editor, grid columns (ColumnEdit) and bar items (Edit).</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Partial Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly fOwners As New List(Of BaseEdit)
        Private fReadOnly As Boolean
        Private fNullText As String = ""
        Private fInit As Integer

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Event MouseDown As MouseEventHandler

        Public Property Name As String
        Public Property Padding As Padding
        ''' <summary>
        ''' AutoHeight and BorderStyle are only stored in this stub. The editor keeps its own height
        ''' and the hosted control its own border, while DevExpress fits the height to the font and
        ''' draws the chosen border.
        ''' </summary>
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property BorderStyle As BorderStyles
        ''' <summary>
        ''' In this stub EditValueChanged fires at each change whatever this mode, and
        ''' EditValueChangedDelay is never read. In DevExpress, Buffered mode waits that many
        ''' milliseconds after the last change before firing.
        ''' </summary>
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public Property EditValueChangedDelay As Integer

        Public Property [ReadOnly] As Boolean
            Get
                Return fReadOnly
            End Get
            Set(value As Boolean)
                fReadOnly = value
                NotifyChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return fNullText
            End Get
            Set(value As String)
                fNullText = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Overridable ReadOnly Property EditorTypeName As String
            Get
                Dim n = [GetType]().Name
                If n.StartsWith("RepositoryItem") Then n = n.Substring(14)
                Return n
            End Get
        End Property

        Friend Sub AttachOwner(e As BaseEdit)
            If Not fOwners.Contains(e) Then fOwners.Add(e)
        End Sub

        Friend Sub DetachOwner(e As BaseEdit)
            fOwners.Remove(e)
        End Sub

        ''' <summary>Tells every editor that uses this item to show the changed settings.</summary>
        Protected Friend Sub NotifyChanged()
            If fInit > 0 Then Return
            For Each o In fOwners.ToArray()
                Try
                    o.OnPropertiesChanged()
                Catch
                End Try
            Next
        End Sub

        ''' <summary>Creates an editor that uses this item (in-place editors of grids and bars share the item).</summary>
        Public Overridable Function CreateEditor() As BaseEdit
            Dim ed = CreateEditorInstance()
            ed.UseProperties(Me)
            Return ed
        End Function

        Protected Overridable Function CreateEditorInstance() As BaseEdit
            Return New TextEdit()
        End Function

        ''' <summary>The text an editor of this kind shows for the value (grid cells read it).</summary>
        Public Overridable Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return fNullText
            Dim s As String = Nothing
            FormatDisplay(editValue, s)
            If s IsNot Nothing Then Return s
            Return Convert.ToString(editValue)
        End Function

        ''' <summary>Filled in by the file that knows the FormatInfo type (DisplayFormat).</summary>
        Partial Private Sub FormatDisplay(value As Object, ByRef text As String)
        End Sub

        ''' <summary>Filled in by the file that knows the FormatInfo type (DisplayFormat.FormatString).</summary>
        Partial Private Sub GetDisplayFormatString(ByRef text As String)
        End Sub

        Friend Function DisplayFormatString() As String
            Dim s As String = Nothing
            GetDisplayFormatString(s)
            Return s
        End Function

        Friend Function FormatWithDisplayFormat(value As Object) As String
            Dim s As String = Nothing
            FormatDisplay(value, s)
            Return s
        End Function

        Friend Sub RaiseMouseDown(sender As Object, e As MouseEventArgs)
            RaiseEvent MouseDown(sender, e)
        End Sub

        Protected Friend Overridable Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub

        Protected Friend Overridable Sub RaiseEditValueChanging(sender As Object, e As ChangingEventArgs)
            RaiseEvent EditValueChanging(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            fInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If fInit > 0 Then fInit -= 1
            NotifyChanged()
        End Sub
    End Class

End Namespace
