' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: appearance, format, tooltip and skin settings of the editors), written from this program's calls.
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Partial Public Class XtraForm
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)

        ''' <summary>The look and feel in effect for this form.</summary>
        Public Function GetActiveLookAndFeel() As UserLookAndFeel
            Return LookAndFeel
        End Function
    End Class

    Partial Public Class BaseEdit
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipController As ToolTipController
        Public Property ToolTipIconType As ToolTipIconType

        Private fLooksBack As Color
        Private fLooksFore As Color
        Private fLooksWatched As Boolean
        Private Shared ReadOnly sWatched As New List(Of WeakReference)
        Private Shared sIdleHooked As Boolean

        ''' <summary>Colours set on Properties.Appearance after the editor is shown are applied when the application is idle.</summary>
        Private Shared Sub WatchLooks(ed As BaseEdit)
            sWatched.Add(New WeakReference(ed))
            If sIdleHooked Then Return
            sIdleHooked = True
            AddHandler Application.Idle, Sub()
                                             For i = sWatched.Count - 1 To 0 Step -1
                                                 Dim e = TryCast(sWatched(i).Target, BaseEdit)
                                                 If e Is Nothing OrElse e.IsDisposed Then
                                                     sWatched.RemoveAt(i)
                                                 ElseIf e.Properties.Appearance.BackColor <> e.fLooksBack OrElse e.Properties.Appearance.ForeColor <> e.fLooksFore Then
                                                     e.ApplyLooks()
                                                 End If
                                             Next
                                         End Sub
        End Sub

        Private Sub ApplyLooks()
            If Not fLooksWatched Then
                fLooksWatched = True
                WatchLooks(Me)
            End If
            If Properties.Appearance.BackColor.IsEmpty AndAlso Not fLooksBack.IsEmpty Then ApplyColors(SystemColors.Window, Color.Empty)
            If Properties.Appearance.ForeColor.IsEmpty AndAlso Not fLooksFore.IsEmpty Then ApplyColors(Color.Empty, SystemColors.WindowText)
            fLooksBack = Properties.Appearance.BackColor
            fLooksFore = Properties.Appearance.ForeColor
            Dim a = Properties.Appearance
            ApplyColors(If(a.Options.UseBackColor, a.BackColor, Color.Empty), If(a.Options.UseForeColor, a.ForeColor, Color.Empty))
            If Properties.Appearance.Options.UseFont Then
                Dim f = Properties.Appearance.GetFont()
                For Each c As Control In Controls
                    c.Font = f
                Next
            End If
            Dim tb = TryCast(InnerControl, TextBox)
            If tb IsNot Nothing AndAlso Properties.Appearance.Options.UseTextOptions Then
                ' Only Center and Far move the inner text box. Near leaves whatever alignment the
                ' box already had, whereas DevExpress draws Near text at the left.
                Select Case Properties.Appearance.TextOptions.HAlignment
                    Case HorzAlignment.Center : tb.TextAlign = HorizontalAlignment.Center
                    Case HorzAlignment.Far : tb.TextAlign = HorizontalAlignment.Right
                End Select
            End If
        End Sub
    End Class

    Partial Public Class SimpleButton
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property AppearancePressed As New AppearanceObject()
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipController As ToolTipController
        Public Property ToolTipIconType As ToolTipIconType
        Public Property ShowFocusRectangle As DefaultBoolean
    End Class

    Partial Public Class LabelControl
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipController As ToolTipController

        Private Sub ApplyLooks()
            Appearance.ApplyTo(Me)
            If Appearance.Options.UseTextOptions OrElse Appearance.TextOptions.HAlignment <> HorzAlignment.Default Then
                ' Only Top is told apart here, so VAlignment Bottom draws in the middle, whereas
                ' DevExpress places such text at the bottom of the label.
                Dim top = Appearance.TextOptions.VAlignment = VertAlignment.Top
                Select Case Appearance.TextOptions.HAlignment
                    Case HorzAlignment.Center : TextAlign = If(top, ContentAlignment.TopCenter, ContentAlignment.MiddleCenter)
                    Case HorzAlignment.Far : TextAlign = If(top, ContentAlignment.TopRight, ContentAlignment.MiddleRight)
                    Case Else : TextAlign = If(top, ContentAlignment.TopLeft, ContentAlignment.MiddleLeft)
                End Select
            End If
        End Sub
    End Class

    Partial Public Class PanelControl
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public Property ToolTipController As ToolTipController
    End Class

    Partial Public Class PictureEdit
        ''' <summary>The right-click menu: Cut, Copy, Paste, Delete, Load, Save (PopupMenuShowing may remove items).</summary>
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Right OrElse Not Properties.ShowMenu Then Return
            Dim menu As New DevExpress.Utils.Menu.DXPopupMenu()
            Dim add = Sub(caption As String, tag As String, act As Action)
                          Dim it As New DevExpress.Utils.Menu.DXMenuItem(caption, Sub(s, a) act()) With {.Tag = tag}
                          menu.Items.Add(it)
                      End Sub
            add("Cut", "PictureEditMenuCut", AddressOf CutImage)
            add("Copy", "PictureEditMenuCopy", AddressOf CopyImage)
            add("Paste", "PictureEditMenuPaste", AddressOf PasteImage)
            add("Delete", "PictureEditMenuDelete", Sub() If Not Properties.ReadOnly Then Image = Nothing)
            add("Load...", "PictureEditMenuLoad", AddressOf LoadImage)
            add("Save...", "PictureEditMenuSave", AddressOf SaveImage)
            Dim pe As New DevExpress.XtraEditors.Events.PopupMenuShowingEventArgs(menu, e.Location)
            OnPopupMenuShowing(pe)
            If pe.Cancel Then Return
            DevExpress.Utils.Menu.DXPopupMenu.ShowPopupAt(menu, Me, e.Location)
        End Sub
    End Class

    Partial Public Class SplitContainerControl
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public Property ToolTipController As ToolTipController
    End Class

    Partial Public Class GroupControl
        Public ReadOnly Property AppearanceCaption As New AppearanceObject()

        Private Sub GetCaptionLooks(ByRef font As Font, ByRef back As Color?, ByRef fore As Color?)
            If AppearanceCaption.Options.UseFont Then font = AppearanceCaption.GetFont()
            If AppearanceCaption.Options.UseBackColor Then back = AppearanceCaption.BackColor
            If AppearanceCaption.Options.UseForeColor Then fore = AppearanceCaption.ForeColor
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Partial Public Class RepositoryItem
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property DisplayFormat As New FormatInfo()
        Public ReadOnly Property EditFormat As New FormatInfo()
        Public Property AllowNullInput As DefaultBoolean

        Private Sub FormatDisplay(value As Object, ByRef text As String)
            If DisplayFormat.FormatType <> FormatType.None AndAlso Not String.IsNullOrEmpty(DisplayFormat.FormatString) Then
                text = DisplayFormat.GetDisplayText(value)
            End If
        End Sub

        Private Sub GetDisplayFormatString(ByRef text As String)
            If DisplayFormat.FormatType = FormatType.DateTime Then text = DisplayFormat.FormatString
        End Sub
    End Class

    Public Class ContextItemImageOptions
        Public Property Image As Image
    End Class

    Partial Public Class RepositoryItemTextEdit
        Public ReadOnly Property ContextImageOptions As New ContextItemImageOptions()
    End Class

    Partial Public Class RepositoryItemTrackBar
        Public ReadOnly Property LabelAppearance As New AppearanceObject()
    End Class

    Partial Public Class CheckEditImageOptions
        Public Property ImageChecked As Image
        Public Property ImageUnchecked As Image
        Public Property ImageGrayed As Image
        Public Property SvgImageChecked As DevExpress.Utils.Svg.SvgImage
        Public Property SvgImageUnchecked As DevExpress.Utils.Svg.SvgImage
        Public Property SvgImageGrayed As DevExpress.Utils.Svg.SvgImage
    End Class

    Partial Public Class RepositoryItemCheckEdit
        Public ReadOnly Property ImageOptions As New CheckEditImageOptions()
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Class EditorButtonImageOptions
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property AllowGlyphSkinning As DefaultBoolean
    End Class

    Partial Public Class EditorButton
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property AppearancePressed As New AppearanceObject()
        Public Property Shortcut As KeyShortcut
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipAnchor As ToolTipAnchor
        Private fImageOptions As EditorButtonImageOptions

        Public ReadOnly Property ImageOptions As EditorButtonImageOptions
            Get
                If fImageOptions Is Nothing Then fImageOptions = New EditorButtonImageOptions()
                Return fImageOptions
            End Get
        End Property

        ''' <summary>The full designer form of the constructor.</summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As AppearanceObject,
                       appearanceHovered As AppearanceObject, appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject,
                       toolTip As String, tag As Object, superTip As SuperToolTip, toolTipAnchor As ToolTipAnchor)
            Me.New(kind, caption)
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
            fImageOptions = imageOptions
            If imageOptions IsNot Nothing Then Me.Image = imageOptions.Image
            Me.Shortcut = shortcut
            ' In this stub appearanceHovered and appearanceDisabled are dropped, whereas
            ' DevExpress keeps them for the hovered and disabled button. Of imageOptions, only its
            ' Image is copied to the button's Image.
            If appearance IsNot Nothing Then Me.Appearance.Assign(appearance)
            If appearancePressed IsNot Nothing Then Me.AppearancePressed.Assign(appearancePressed)
            Me.ToolTip = If(toolTip, "")
            Me.Tag = tag
            Me.SuperTip = superTip
            Me.ToolTipAnchor = toolTipAnchor
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Popup

    Partial Public Class LookUpCustomDrawCellArgs
        Public ReadOnly Property Appearance As New AppearanceObject()
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Events

    Partial Public Class PopupMenuShowingEventArgs
        ''' <summary>The editor's context menu (its items can be removed before it shows).</summary>
        Public ReadOnly Property PopupMenu As DevExpress.Utils.Menu.DXPopupMenu
            Get
                Return TryCast(Menu, DevExpress.Utils.Menu.DXPopupMenu)
            End Get
        End Property
    End Class

End Namespace
