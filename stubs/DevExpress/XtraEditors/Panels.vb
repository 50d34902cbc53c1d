' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: buttons, labels, panels, split container, progress, picture, format rules), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        TopCenter
        MiddleLeft
        MiddleCenter
        MiddleRight
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Vertical
    End Enum

    Public Enum SplitPanelVisibility
        Both
        Panel1
        Panel2
    End Enum

    Public Enum FindPanelBehavior
        [Default]
        Filter
        Search
        Highlight
    End Enum

    Friend Module LayoutHelpers
        Friend Function ToContentAlignment(loc As ImageLocation) As ContentAlignment
            Select Case loc
                Case ImageLocation.TopCenter : Return ContentAlignment.TopCenter
                Case ImageLocation.MiddleCenter : Return ContentAlignment.MiddleCenter
                Case ImageLocation.MiddleRight : Return ContentAlignment.MiddleRight
                Case Else : Return ContentAlignment.MiddleLeft
            End Select
        End Function
    End Module

    ''' <summary>Image settings of a button; Image goes onto the WinForms button.</summary>
    Partial Public Class SimpleButtonImageOptions
        Private ReadOnly fOwner As ButtonBase
        Private fImage As Image
        Private fLocation As ImageLocation
        Friend Sub New(owner As ButtonBase)
            fOwner = owner
        End Sub
        Public Property Image As Image
            Get
                Return fImage
            End Get
            Set(value As Image)
                fImage = value
                If fOwner IsNot Nothing Then fOwner.Image = value
            End Set
        End Property
        Public Property Location As ImageLocation
            Get
                Return fLocation
            End Get
            Set(value As ImageLocation)
                fLocation = value
                If fOwner Is Nothing Then Return
                fOwner.ImageAlign = ToContentAlignment(value)
                If value = ImageLocation.MiddleCenter Then
                    fOwner.TextImageRelation = TextImageRelation.Overlay
                ElseIf value = ImageLocation.TopCenter Then
                    fOwner.TextImageRelation = TextImageRelation.ImageAboveText
                ElseIf value = ImageLocation.MiddleLeft Then
                    fOwner.TextImageRelation = TextImageRelation.ImageBeforeText
                ElseIf value = ImageLocation.MiddleRight Then
                    fOwner.TextImageRelation = TextImageRelation.TextBeforeImage
                End If
            End Set
        End Property
    End Class

    Partial Public Class SimpleButton
        Inherits Button
        Private fImageOptions As SimpleButtonImageOptions

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
            Get
                If fImageOptions Is Nothing Then fImageOptions = New SimpleButtonImageOptions(Me)
                Return fImageOptions
            End Get
        End Property

        Public Property PaintStyle As PaintStyles
        Public Property ToolTip As String
        Public Property ToolTipTitle As String

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Appearance.ApplyTo(Me)
        End Sub

        ''' <summary>A colour set after the button is shown (a handler's) is drawn at once.</summary>
        Public Sub New()
            AddHandler Appearance.Changed, Sub() If IsHandleCreated Then Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class CheckButton
        Inherits SimpleButton
        Private fChecked As Boolean

        Public Event CheckedChanged As EventHandler

        Public Property Checked As Boolean
            Get
                Return fChecked
            End Get
            Set(value As Boolean)
                If value = fChecked Then Return
                fChecked = value
                ' This stub shows the checked state by switching the button to a flat style,
                ' unlike DevExpress, where a checked CheckButton is drawn in its pressed state.
                FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
                Invalidate()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not fChecked
            MyBase.OnClick(e)
        End Sub
    End Class

    Partial Public Class LabelControlImageOptions
        Public Property Image As Image
        Public Property Alignment As ContentAlignment = ContentAlignment.MiddleLeft
    End Class

    ''' <summary>A label; AutoSizeMode Vertical wraps the text within the width and grows downwards.</summary>
    Partial Public Class LabelControl
        Inherits Label
        Private fAutoSizeMode As LabelAutoSizeMode
        Private fImageOptions As LabelControlImageOptions

        Public Sub New()
            AutoSize = True
        End Sub

        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return fAutoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                fAutoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Default)
                FitHeight()
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderStyles

        Public ReadOnly Property ImageOptions As LabelControlImageOptions
            Get
                If fImageOptions Is Nothing Then fImageOptions = New LabelControlImageOptions()
                Return fImageOptions
            End Get
        End Property

        Public Property ToolTip As String

        Private Sub FitHeight()
            If fAutoSizeMode <> LabelAutoSizeMode.Vertical OrElse Width <= 0 Then Return
            Dim sz = TextRenderer.MeasureText(If(Text, ""), Font, New Size(Math.Max(1, Width - Padding.Horizontal), Integer.MaxValue),
                                              TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)
            Dim h = sz.Height + Padding.Vertical
            If h <> Height Then Height = h
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            FitHeight()
        End Sub

        Partial Private Sub ApplyLooks()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            ApplyLooks()
            MyBase.OnHandleCreated(e)
            FitHeight()
        End Sub
    End Class

    ''' <summary>A panel (DevExpress PanelControl) on a WinForms Panel.</summary>
    Partial Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Appearance.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>A panel with a caption bar (DevExpress GroupControl).</summary>
    Partial Public Class GroupControl
        Inherits PanelControl
        Private fShowCaption As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Property ShowCaption As Boolean
            Get
                Return fShowCaption
            End Get
            Set(value As Boolean)
                fShowCaption = value
                PerformLayout()
                Invalidate()
            End Set
        End Property

        Public Property GroupStyle As DevExpress.Utils.GroupStyle
        Public Property CaptionImageOptions As New GroupCaptionImageOptions()

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Friend ReadOnly Property CaptionHeight As Integer
            Get
                If Not fShowCaption Then Return 0
                Return CaptionFont().Height + 6
            End Get
        End Property

        Friend Function CaptionFont() As Font
            Dim f As Font = Nothing
            GetCaptionLooks(f, Nothing, Nothing)
            Return If(f, Font)
        End Function

        Partial Private Sub GetCaptionLooks(ByRef font As Font, ByRef back As Color?, ByRef fore As Color?)
        End Sub

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Dim ch = CaptionHeight
                Return New Rectangle(r.X + 2, r.Y + ch + 1, Math.Max(0, r.Width - 4), Math.Max(0, r.Height - ch - 3))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = ClientRectangle
            If r.Width <= 1 OrElse r.Height <= 1 Then Return
            ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim ch = CaptionHeight
            If ch > 0 Then
                Dim cap As New Rectangle(1, 1, r.Width - 2, ch - 1)
                Using b As New SolidBrush(CaptionBackColor())
                    e.Graphics.FillRectangle(b, cap)
                End Using
                TextRenderer.DrawText(e.Graphics, Text, CaptionFont(), New Rectangle(cap.X + 4, cap.Y, cap.Width - 8, cap.Height), CaptionForeColor(),
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            End If
        End Sub

        Friend Function CaptionBackColor() As Color
            Dim b As Color? = Nothing
            GetCaptionLooks(Nothing, b, Nothing)
            Return If(b, SystemColors.ControlLight)
        End Function

        Friend Function CaptionForeColor() As Color
            Dim f As Color? = Nothing
            GetCaptionLooks(Nothing, Nothing, f)
            Return If(f, ForeColor)
        End Function
    End Class

    Partial Public Class GroupCaptionImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>One side of a SplitContainerControl.</summary>
    Public Class SplitGroupPanel
        Inherits GroupControl
        Public Sub New()
            ShowCaption = False
        End Sub
    End Class

    ''' <summary>Two panels with a movable splitter between them.</summary>
    Partial Public Class SplitContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly fPanel1 As New SplitGroupPanel() With {.Name = "Panel1"}
        Private ReadOnly fPanel2 As New SplitGroupPanel() With {.Name = "Panel2"}
        Private ReadOnly fSplitter As New Splitter() With {.Width = 5, .Height = 5}
        Private fHorizontal As Boolean = True
        Private fPosition As Integer = 100
        Private fVisibility As SplitPanelVisibility = SplitPanelVisibility.Both
        Private fInit As Integer
        Private fApplying As Boolean

        Public Sub New()
            Controls.Add(fPanel2)
            Controls.Add(fSplitter)
            Controls.Add(fPanel1)
            AddHandler fSplitter.SplitterMoved, AddressOf OnSplitterMoved
            ApplyLayout()
        End Sub

        Public ReadOnly Property Panel1 As SplitGroupPanel
            Get
                Return fPanel1
            End Get
        End Property

        Public ReadOnly Property Panel2 As SplitGroupPanel
            Get
                Return fPanel2
            End Get
        End Property

        ''' <summary>True: panels side by side; False: one above the other.</summary>
        Public Property Horizontal As Boolean
            Get
                Return fHorizontal
            End Get
            Set(value As Boolean)
                fHorizontal = value
                ApplyLayout()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return fPosition
            End Get
            Set(value As Integer)
                If value = fPosition Then Return
                fPosition = Math.Max(0, value)
                ApplyLayout()
            End Set
        End Property

        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return fVisibility
            End Get
            Set(value As SplitPanelVisibility)
                fVisibility = value
                ApplyLayout()
            End Set
        End Property

        Public Property IsSplitterFixed As Boolean
            Get
                Return Not fSplitter.Enabled
            End Get
            Set(value As Boolean)
                fSplitter.Enabled = Not value
            End Set
        End Property

        Public Property ShowSplitGlyph As DevExpress.Utils.DefaultBoolean

        Private Sub ApplyLayout()
            If fInit > 0 OrElse fApplying Then Return
            fApplying = True
            Try
                SuspendLayout()
                Dim sideDock = If(fHorizontal, DockStyle.Left, DockStyle.Top)
                fPanel2.Dock = DockStyle.Fill
                fPanel1.Dock = sideDock
                fSplitter.Dock = sideDock
                If fHorizontal Then fPanel1.Width = fPosition Else fPanel1.Height = fPosition
                fPanel1.Visible = fVisibility <> SplitPanelVisibility.Panel2
                fPanel2.Visible = fVisibility <> SplitPanelVisibility.Panel1
                fSplitter.Visible = fVisibility = SplitPanelVisibility.Both
                If fVisibility = SplitPanelVisibility.Panel1 Then fPanel1.Dock = DockStyle.Fill
                If fVisibility = SplitPanelVisibility.Panel2 Then fPanel2.Dock = DockStyle.Fill
                ResumeLayout(True)
            Finally
                fApplying = False
            End Try
        End Sub

        Private Sub OnSplitterMoved(sender As Object, e As SplitterEventArgs)
            fPosition = If(fHorizontal, fPanel1.Width, fPanel1.Height)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            fInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If fInit > 0 Then fInit -= 1
            ApplyLayout()
        End Sub
    End Class

    ''' <summary>A progress bar: EditValue is the position.</summary>
    Public Class ProgressBarControl
        Inherits BaseEdit
        Private ReadOnly fBar As ProgressBar

        Public Sub New()
            fBar = New ProgressBar()
            HookInner(fBar)
            SetEditValueCore(0)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemProgressBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return CType(MyBase.Properties, RepositoryItemProgressBar)
            End Get
        End Property

        Public Property Position As Integer
            Get
                If EditValue Is Nothing OrElse TypeOf EditValue Is DBNull Then Return 0
                Return Convert.ToInt32(EditValue)
            End Get
            Set(value As Integer)
                EditValue = value
            End Set
        End Property

        Public Sub PerformStep()
            Position = Math.Min(Properties.Maximum, Position + Properties.Step)
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If fBar Is Nothing Then Return
            Dim v = Math.Max(fBar.Minimum, Math.Min(fBar.Maximum, Position))
            fBar.Value = v
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If fBar IsNot Nothing Then
                Dim p = Properties
                fBar.Minimum = Math.Min(p.Minimum, p.Maximum)
                fBar.Maximum = Math.Max(p.Minimum, p.Maximum)
                fBar.Step = Math.Max(1, p.Step)
            End If
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>A track bar: EditValue and Value are the position.</summary>
    Public Class TrackBarControl
        Inherits BaseEdit
        Private ReadOnly fBar As TrackBar

        Public Sub New()
            fBar = New TrackBar() With {.AutoSize = False}
            HookInner(fBar)
            AddHandler fBar.ValueChanged, Sub(s, e) If Not Properties.ReadOnly Then SetEditValueFromUser(fBar.Value)
            SetEditValueCore(0)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTrackBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return CType(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(104, 45)
            End Get
        End Property

        Public Property Value As Integer
            Get
                If EditValue Is Nothing OrElse TypeOf EditValue Is DBNull Then Return 0
                Return Convert.ToInt32(EditValue)
            End Get
            Set(v As Integer)
                EditValue = v
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            If fBar Is Nothing Then Return
            fBar.Value = Math.Max(fBar.Minimum, Math.Min(fBar.Maximum, Value))
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If fBar IsNot Nothing Then
                Dim p = Properties
                fUpdatingDisplay = True
                fBar.Minimum = Math.Min(p.Minimum, p.Maximum)
                fBar.Maximum = Math.Max(p.Minimum, p.Maximum)
                fUpdatingDisplay = False
                fBar.Enabled = Not p.ReadOnly
            End If
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>A picture editor: EditValue is an Image (or the bytes of one).</summary>
    Partial Public Class PictureEdit
        Inherits BaseEdit
        Private ReadOnly fBox As PictureBox

        Public Event ImageChanged As EventHandler
        Public Event PopupMenuShowing As DevExpress.XtraEditors.Events.PopupMenuShowingEventHandler
        Public Event TakePictureDialogShowing As DevExpress.XtraEditors.Camera.TakePictureDialogShowingEventHandler
        Public Event TakePictureDialogClosed As DevExpress.XtraEditors.Camera.TakePictureDialogClosedEventHandler

        Public Sub New()
            fBox = New PictureBox() With {.SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
            HookInner(fBox)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPictureEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property

        Friend Shared Function ToImage(v As Object) As Image
            If TypeOf v Is Image Then Return CType(v, Image)
            Dim bytes = TryCast(v, Byte())
            If bytes IsNot Nothing AndAlso bytes.Length > 0 Then
                Try
                    Using ms As New IO.MemoryStream(bytes)
                        Return New Bitmap(Image.FromStream(ms))
                    End Using
                Catch
                End Try
            End If
            Return Nothing
        End Function

        Public Property Image As Image
            Get
                Return ToImage(EditValue)
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent ImageChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If fBox Is Nothing Then Return
            fBox.Image = Image
            ' Every size mode other than Clip is shown zoomed in this stub, unlike DevExpress,
            ' where Stretch fills the box without keeping the aspect ratio and Squeeze shrinks
            ' only images larger than the box.
            fBox.SizeMode = If(Properties.SizeMode = PictureSizeMode.Clip, PictureBoxSizeMode.Normal, PictureBoxSizeMode.Zoom)
        End Sub

        Friend Sub LoadImage()
            Using d As New OpenFileDialog() With {.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All|*.*"}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then
                    Using fs = IO.File.OpenRead(d.FileName)
                        Tag = "Load"
                        Image = New Bitmap(Image.FromStream(fs))
                    End Using
                End If
            End Using
        End Sub

        Friend Sub SaveImage()
            If Image Is Nothing Then Return
            Using d As New SaveFileDialog() With {.Filter = "PNG|*.png|JPEG|*.jpg|Bitmap|*.bmp"}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then Image.Save(d.FileName)
            End Using
        End Sub

        Friend Sub CopyImage()
            If Image IsNot Nothing Then Clipboard.SetImage(Image)
        End Sub

        Friend Sub PasteImage()
            If Properties.ReadOnly OrElse Not Clipboard.ContainsImage() Then Return
            Image = Clipboard.GetImage()
        End Sub

        Friend Sub CutImage()
            CopyImage()
            If Not Properties.ReadOnly Then Image = Nothing
        End Sub

        Protected Overridable Sub OnPopupMenuShowing(e As DevExpress.XtraEditors.Events.PopupMenuShowingEventArgs)
            RaiseEvent PopupMenuShowing(Me, e)
        End Sub
    End Class

    ''' <summary>A color editor: EditValue and Color are the chosen Color; the button opens a ColorDialog.</summary>
    Public Class ColorPickEdit
        Inherits PopupContainerEditBase

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemColorPickEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemColorPickEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemColorPickEdit)
            End Get
        End Property

        Public Property Color As Color
            Get
                Dim v = EditValue
                If TypeOf v Is Color Then Return CType(v, Color)
                If v IsNot Nothing AndAlso DataHelper.IsNumber(v) Then Return Color.FromArgb(Convert.ToInt32(v))
                Return Color.Empty
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property

        ''' <summary>
        ''' This stub opens a standard Windows ColorDialog, unlike the DevExpress ColorPickEdit,
        ''' which drops down its own colour palette under the editor.
        ''' </summary>
        Friend Overrides Sub ShowPopup()
            If Properties.ReadOnly Then Return
            Using d As New ColorDialog() With {.Color = Color, .FullOpen = True}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then
                    SetEditValueFromUser(d.Color)
                    RefreshDisplay()
                End If
            End Using
        End Sub

        Protected Overrides Function FormatEditText(value As Object) As String
            Dim c = Color
            If c.IsEmpty Then Return ""
            If c.IsNamedColor Then Return c.Name
            Return String.Format("{0}, {1}, {2}", c.R, c.G, c.B)
        End Function

        Protected Overrides Sub UpdateDisplay()
            MyBase.UpdateDisplay()
            If Not Color.IsEmpty Then fInner.BackColor = Color
        End Sub
    End Class

    Public Enum FormatConditionComparisonType
        GreaterOrEqual
    End Enum

    Public Enum FormatConditionValueType
        Automatic
        Number
        Percent
    End Enum

    ''' <summary>Base of the grid's conditional-format rules (kept as settings; drawing is plain).</summary>
    Public Class FormatConditionRuleBase
        Public Property AllowAnimation As DevExpress.Utils.DefaultBoolean
    End Class

    Public Class FormatConditionRuleDataBar
        Inherits FormatConditionRuleBase
        Public Property PredefinedName As String
    End Class

    Public Class FormatConditionIcon
        Public Property PredefinedName As String
    End Class

    Public Class FormatConditionIconSetIcon
        Inherits FormatConditionIcon
        Public Property Value As Decimal
        Public Property ValueComparison As FormatConditionComparisonType
    End Class

    Public Class FormatConditionIconSetIconCollection
        Inherits DevExpress.Utils.ItemCollection(Of FormatConditionIconSetIcon)
    End Class

    Public Class FormatConditionIconSet
        Public Property Name As String
        Public Property ValueType As FormatConditionValueType
        Public ReadOnly Property Icons As New FormatConditionIconSetIconCollection()
    End Class

    Public Class FormatConditionRuleIconSet
        Inherits FormatConditionRuleBase
        Public Property IconSet As FormatConditionIconSet = New FormatConditionIconSet()
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Events

    Partial Public Class PopupMenuShowingEventArgs
        Inherits CancelEventArgs
        Public Sub New(menu As Object, point As Point)
            Me.Menu = menu
            Me.Point = point
        End Sub
        Public ReadOnly Property Menu As Object
        Public ReadOnly Property Point As Point
    End Class

    Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Camera

    Public Class TakePictureDialogShowingEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub TakePictureDialogShowingEventHandler(sender As Object, e As TakePictureDialogShowingEventArgs)

    Public Class TakePictureDialogClosedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub TakePictureDialogClosedEventHandler(sender As Object, e As TakePictureDialogClosedEventArgs)

End Namespace
