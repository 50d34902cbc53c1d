' Stand-in for the DevExpress WinForms suite (DevExpress.Utils: appearances, formats, tooltips, shared enums), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

    Public Enum ToolTipType
        [Default]
        Standard
        SuperTip
    End Enum

    Public Enum ToolTipIconType
        None
        Application
        Asterisk
        [Error]
        Exclamation
        Hand
        Information
    End Enum

    Public Enum ToolTipAnchor
        [Default]
        Cursor
        [Object]
    End Enum

    Public Enum EditorShowMode
        [Default]
        MouseDown
        MouseUp
        Click
        MouseDownFocused
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
        AfterText
    End Enum

    Public Enum GroupStyle
        [Default]
        Title
        Light
    End Enum

    Public Enum Locations
        [Default]
        Left
        Top
        Right
    End Enum

    Public Enum ImageContentAnimationType
        None
        FadeIn
    End Enum

    ''' <summary>Text layout options of an appearance.</summary>
    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment

        Public Sub Assign(src As TextOptions)
            If src Is Nothing Then Return
            HAlignment = src.HAlignment : VAlignment = src.VAlignment
        End Sub

        Friend Function GetStringFormat() As StringFormat
            Dim sf As New StringFormat()
            sf.Alignment = ToAlign(HAlignment, StringAlignment.Near)
            Select Case VAlignment
                Case VertAlignment.Top : sf.LineAlignment = StringAlignment.Near
                Case VertAlignment.Bottom : sf.LineAlignment = StringAlignment.Far
                Case Else : sf.LineAlignment = StringAlignment.Center
            End Select
            sf.Trimming = StringTrimming.EllipsisCharacter
            Return sf
        End Function

        Private Shared Function ToAlign(h As HorzAlignment, def As StringAlignment) As StringAlignment
            Select Case h
                Case HorzAlignment.Near : Return StringAlignment.Near
                Case HorzAlignment.Center : Return StringAlignment.Center
                Case HorzAlignment.Far : Return StringAlignment.Far
            End Select
            Return def
        End Function
    End Class

    ''' <summary>Which appearance settings are in use.</summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean

        Public Sub Assign(src As AppearanceOptions)
            If src Is Nothing Then Return
            UseBackColor = src.UseBackColor : UseForeColor = src.UseForeColor : UseBorderColor = src.UseBorderColor
            UseFont = src.UseFont : UseTextOptions = src.UseTextOptions : UseImage = src.UseImage
        End Sub
    End Class

    ''' <summary>Colours, font and text layout of an element (a plain property bag; setting a colour or font marks it used).</summary>
    Public Class AppearanceObject
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _borderColor As Color = Color.Empty
        Private _font As Font
        Private _fontStyleDelta As FontStyle = FontStyle.Regular

        Public ReadOnly Property Options As New AppearanceOptions()
        Public ReadOnly Property TextOptions As New TextOptions()
        Public Property BackColor2 As Color = Color.Empty
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public Property Image As Image

        ''' <summary>Raised when a colour is set, so a shown control can take it.</summary>
        Public Event Changed As EventHandler

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : Options.UseBackColor = Not value.IsEmpty : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value : Options.UseForeColor = Not value.IsEmpty : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value : Options.UseBorderColor = Not value.IsEmpty
            End Set
        End Property

        Public Property Font As Font
            Get
                If _font Is Nothing Then Return Control.DefaultFont
                Return _font
            End Get
            Set(value As Font)
                _font = value : Options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property FontStyleDelta As FontStyle
            Get
                Return _fontStyleDelta
            End Get
            Set(value As FontStyle)
                _fontStyleDelta = value : Options.UseFont = True
            End Set
        End Property

        ''' <summary>The font with FontStyleDelta applied.</summary>
        Public Function GetFont() As Font
            If _fontStyleDelta = FontStyle.Regular Then Return Font
            Return New Font(Font, Font.Style Or _fontStyleDelta)
        End Function

        ''' <summary>Puts the colours and font this appearance sets on a control.</summary>
        Friend Sub ApplyTo(c As Control)
            If Options.UseBackColor Then c.BackColor = BackColor
            If Options.UseForeColor Then c.ForeColor = ForeColor
            If Options.UseFont Then c.Font = GetFont()
        End Sub

        Public Overridable Sub Assign(src As AppearanceObject)
            If src Is Nothing Then Return
            _backColor = src._backColor : _foreColor = src._foreColor : _borderColor = src._borderColor
            _font = src._font : _fontStyleDelta = src._fontStyleDelta : BackColor2 = src.BackColor2
            GradientMode = src.GradientMode : Image = src.Image
            Options.Assign(src.Options) : TextOptions.Assign(src.TextOptions)
        End Sub

        Public Sub DrawString(cache As DevExpress.Utils.Drawing.GraphicsCache, text As String, bounds As Rectangle)
            If cache Is Nothing OrElse cache.Graphics Is Nothing Then Return
            Dim fc As Color = If(_foreColor.IsEmpty, SystemColors.ControlText, _foreColor)
            Using br As New SolidBrush(fc), sf As StringFormat = TextOptions.GetStringFormat()
                cache.Graphics.DrawString(If(text, ""), GetFont(), br, bounds, sf)
            End Using
        End Sub

        ''' <summary>
        ''' Only a solid fill of BackColor is painted; BackColor2 and GradientMode are ignored here,
        ''' whereas DevExpress paints a linear gradient from BackColor to BackColor2 when BackColor2
        ''' is set.
        ''' </summary>
        Public Sub DrawBackground(cache As DevExpress.Utils.Drawing.GraphicsCache, bounds As Rectangle)
            If cache Is Nothing OrElse cache.Graphics Is Nothing OrElse _backColor.IsEmpty Then Return
            Using br As New SolidBrush(_backColor)
                cache.Graphics.FillRectangle(br, bounds)
            End Using
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>Display/edit format: FormatType + FormatString, applied with String.Format or ToString(format).</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim fs As String = If(FormatString, "")
            If fs = "" OrElse FormatType = FormatType.None Then Return Convert.ToString(value)
            Try
                Dim v As Object = value
                If FormatType = FormatType.Numeric AndAlso TypeOf value Is String Then
                    Dim d As Decimal
                    If Decimal.TryParse(CStr(value), d) Then v = d
                ElseIf FormatType = FormatType.DateTime AndAlso TypeOf value Is String Then
                    Dim dt As Date
                    If Date.TryParse(CStr(value), dt) Then v = dt
                End If
                If fs.Contains("{") Then Return String.Format(fs, v)
                If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(fs, Nothing)
                Return Convert.ToString(v)
            Catch ex As FormatException
                Return Convert.ToString(value)
            End Try
        End Function

        Public Sub Assign(src As FormatInfo)
            If src Is Nothing Then Return
            FormatType = src.FormatType : FormatString = src.FormatString
        End Sub
    End Class

    ''' <summary>A list the designer code fills with AddRange (the base of the stand-in's item collections).</summary>
    Public Class ItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(items As IEnumerable(Of T))
            For Each it In items
                Add(it)
            Next
        End Sub
    End Class

    ''' <summary>A key combination (only carried, shown as text).</summary>
    Public Class KeyShortcut
        Public Sub New()
        End Sub
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public Property Key As Keys
        Public Overrides Function ToString() As String
            If Key = Keys.None Then Return ""
            Return New KeysConverter().ConvertToString(Key)
        End Function
    End Class

    ''' <summary>Mouse arguments that the stand-in's controls raise for Click/DoubleClick/MouseDown.</summary>
    Public Class DXMouseEventArgs
        Inherits MouseEventArgs
        Public Sub New(button As MouseButtons, clicks As Integer, x As Integer, y As Integer, delta As Integer)
            MyBase.New(button, clicks, x, y, delta)
        End Sub
    End Class

    ' ---------------- tooltips ----------------

    Public Class ToolTipItemImageOptions
        Public Property Image As Image
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
        Public Property Text As String = ""
        Public ReadOnly Property ImageOptions As New ToolTipItemImageOptions()
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseToolTipItem)
        Public Overloads Function Add(text As String) As ToolTipItem
            Dim it As New ToolTipItem() With {.Text = text}
            MyBase.Add(it)
            Return it
        End Function
        Public Function AddSeparator() As ToolTipSeparatorItem
            Dim it As New ToolTipSeparatorItem()
            MyBase.Add(it)
            Return it
        End Function
    End Class

    ''' <summary>A rich tooltip: its items' texts are joined into the plain tooltip text.</summary>
    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection()
        Public Property MaxWidth As Integer
        Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default

        Friend Function GetText() As String
            Dim parts As New List(Of String)
            For Each it In Items
                Dim t = TryCast(it, ToolTipItem)
                If t IsNot Nothing AndAlso Not String.IsNullOrEmpty(t.Text) Then parts.Add(t.Text)
            Next
            Return String.Join(Environment.NewLine, parts)
        End Function

        Public Overrides Function ToString() As String
            Return GetText()
        End Function
    End Class

    Public Class ToolTipControlInfo
        Public Sub New([object] As Object, text As String)
            Me.Object = [object] : Me.Text = text
        End Sub
        Public Property [Object] As Object
        Public Property Text As String
        Public Property IconType As ToolTipIconType
        Public Property AllowHtmlText As DefaultBoolean
    End Class

    Public Class ToolTipControllerGetActiveObjectInfoEventArgs
        Inherits EventArgs
        Public Property Info As ToolTipControlInfo
        ''' <summary>
        ''' SelectedControl and ControlMousePosition have no setter and nothing fills them, so here
        ''' they are always Nothing and Point.Empty; in DevExpress they carry the hovered control
        ''' and the mouse position within it.
        ''' </summary>
        Public ReadOnly Property SelectedControl As Control
        Public ReadOnly Property ControlMousePosition As Point
    End Class

    Public Delegate Sub ToolTipControllerGetActiveObjectInfoEventHandler(sender As Object, e As ToolTipControllerGetActiveObjectInfoEventArgs)

    ''' <summary>Tooltip settings holder (plain properties).</summary>
    Public Class ToolTipController
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Shared ReadOnly Property DefaultController As ToolTipController = New ToolTipController()

        ''' <summary>
        ''' These settings are only stored: this stub shows no tooltips at all, whereas the
        ''' DevExpress controller uses them to display tooltips for the controls it serves.
        ''' </summary>
        Public Property Rounded As Boolean
        Public Property KeepWhileHovered As Boolean
        Public Property AutoPopDelay As Integer = 5000
        Public Property AllowHtmlText As Boolean
        Public Property ToolTipType As ToolTipType
        Public ReadOnly Property AppearanceTitle As New AppearanceObject()

        ''' <summary>
        ''' The event is never raised here, so handlers attached to it never run; DevExpress raises
        ''' it while the mouse rests over a control the controller serves, to ask which tooltip to
        ''' show.
        ''' </summary>
        Public Event GetActiveObjectInfo As ToolTipControllerGetActiveObjectInfoEventHandler
    End Class

    ''' <summary>The form-level component that carries the default tooltip settings.</summary>
    Public Class DefaultToolTipController
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property DefaultController As ToolTipController
            Get
                Return ToolTipController.DefaultController
            End Get
        End Property
        ''' <summary>
        ''' The body is empty, so the control and value are ignored; in DevExpress this sets whether
        ''' HTML text is allowed in that control's tooltips.
        ''' </summary>
        Public Sub SetAllowHtmlText(ctl As Control, v As DefaultBoolean)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>An SVG image as loaded from resources (kept as data, drawn as nothing).</summary>
    <Serializable>
    Public Class SvgImage
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    ''' <summary>Graphics wrapper handed to custom-draw events.</summary>
    Public Class GraphicsCache
        Implements IDisposable
        Public Sub New(g As Graphics)
            Graphics = g
        End Sub
        Public Property Graphics As Graphics
        Private ReadOnly _brushes As New Dictionary(Of Color, SolidBrush)
        ''' <summary>A solid brush of the colour, kept by the cache and disposed with it.</summary>
        Public Function GetSolidBrush(color As Color) As Brush
            Dim b As SolidBrush = Nothing
            If Not _brushes.TryGetValue(color, b) Then
                b = New SolidBrush(color)
                _brushes(color) = b
            End If
            Return b
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            For Each b In _brushes.Values
                b.Dispose()
            Next
            _brushes.Clear()
        End Sub
    End Class

    ''' <summary>Base of the info objects passed to custom-draw events.</summary>
    Public Class ObjectInfoArgs
        Public Property Bounds As Rectangle
        Public Property Cache As GraphicsCache
        Public Property Graphics As Graphics
    End Class

    Public Class HeaderObjectInfoArgs
        Inherits ObjectInfoArgs
        Public Property Caption As String = ""
        Public Property AllowColoring As Boolean
    End Class

    Public Class FooterCellInfoArgs
        Inherits ObjectInfoArgs
        Public Property DisplayText As String = ""
        ''' <summary>The summary item whose value is shown (a grid summary item).</summary>
        Public Property SummaryItem As Object
        Public Property Value As Object
    End Class
End Namespace

Namespace DevExpress.Utils.Behaviors
    ''' <summary>Designer-only component (attaches no behaviours here).</summary>
    Public Class BehaviorManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.DragDrop
    ''' <summary>Designer-only component.</summary>
    Public Class DragDropEvents
        Inherits System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public Enum MotionType
        [Default]
        Uniform
        WithAcceleration
    End Enum

    Public Enum WaitingAnimatorType
        [Default]
        Ring
        Line
        Bar
    End Enum
End Namespace
