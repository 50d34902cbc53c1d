' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars.Alerter and .Localization), written from this program's calls.
' AlertControl.Show opens a small modeless notification window at the bottom right of the screen that closes itself.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Alerter

    Public Enum AlertFormDisplaySpeed
        Slow
        Moderate
        Fast
    End Enum

    Public Enum AlertButtonStyle
        Button
        CheckButton
    End Enum

    Public Class AlertButton
        Public Sub New()
        End Sub
        Public Sub New(image As Image)
            Me.Image = image
        End Sub
        Public Property Name As String = ""
        Public Property Hint As String = ""
        Public Property Image As Image
        Public Property Style As AlertButtonStyle
        Public Property Down As Boolean
    End Class

    Public Class AlertButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of AlertButton)
    End Class

    ''' <summary>The notification window.</summary>
    Public Class AlertForm
        Inherits Form
        Friend ReadOnly CaptionLabel As Label
        Friend ReadOnly TextLabel As Label
        Friend ReadOnly Picture As PictureBox

        Friend Sub New()
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            TopMost = True
            Size = New Size(320, 120)
            Picture = New PictureBox() With {.Dock = DockStyle.Left, .Width = 24, .SizeMode = PictureBoxSizeMode.CenterImage}
            CaptionLabel = New Label() With {.Dock = DockStyle.Top, .Height = 22, .Font = New Font(Font, FontStyle.Bold), .Padding = New Padding(4, 4, 4, 0)}
            TextLabel = New Label() With {.Dock = DockStyle.Fill, .Padding = New Padding(4)}
            Controls.Add(TextLabel)
            Controls.Add(CaptionLabel)
            Controls.Add(Picture)
        End Sub

        ' Do not take the focus from the user's form.
        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    Public Class AlertFormLoadEventArgs
        Inherits EventArgs
        Public Sub New(form As AlertForm)
            AlertForm = form
        End Sub
        Public ReadOnly Property AlertForm As AlertForm
        Public Property Buttons As AlertButtonCollection
    End Class

    Public Delegate Sub AlertFormLoadEventHandler(sender As Object, e As AlertFormLoadEventArgs)

    Public Class AlertFormClosingEventArgs
        Inherits AlertFormLoadEventArgs
        Public Sub New(form As AlertForm, reason As CloseReason)
            MyBase.New(form)
            CloseReason = reason
        End Sub
        Public ReadOnly Property CloseReason As CloseReason
        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub AlertFormClosingEventHandler(sender As Object, e As AlertFormClosingEventArgs)

    ''' <summary>Shows toast-like notifications that do not block.</summary>
    Public Class AlertControl
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AllowHotTrack As Boolean = True
        Public Property AllowHtmlText As Boolean
        Public Property AutoFormDelay As Integer = 7000
        Public Property AutoHeight As Boolean
        ''' <summary>
        ''' FormDisplaySpeed, AllowHotTrack and AllowHtmlText are stored but never read in this
        ''' stub. Windows open without animation and markup in the text shows as typed, unlike
        ''' DevExpress, which slides alert windows in and out and can format HTML-like tags.
        ''' </summary>
        Public Property FormDisplaySpeed As AlertFormDisplaySpeed
        Public ReadOnly Property Buttons As New AlertButtonCollection()
        Public ReadOnly Property AppearanceCaption As New AppearanceObject()
        Public ReadOnly Property AppearanceText As New AppearanceObject()
        Public ReadOnly Property AppearanceHotTrackedText As New AppearanceObject()

        Public Event FormLoad As AlertFormLoadEventHandler
        Public Event FormClosing As AlertFormClosingEventHandler

        Public Sub Show(owner As Form, caption As String, text As String)
            Show(owner, caption, text, Nothing)
        End Sub

        ''' <summary>Opens the notification (modeless) and closes it after AutoFormDelay.</summary>
        Public Sub Show(owner As Form, caption As String, text As String, image As Image)
            Dim f As New AlertForm()
            f.Text = ""
            f.CaptionLabel.Text = caption
            f.TextLabel.Text = text
            f.Picture.Image = image
            f.Picture.Visible = image IsNot Nothing
            Apply(AppearanceCaption, f.CaptionLabel)
            Apply(AppearanceText, f.TextLabel)
            If AutoHeight Then
                Dim h = TextRenderer.MeasureText(If(text, ""), f.TextLabel.Font, New Size(f.ClientSize.Width - 40, 0), TextFormatFlags.WordBreak).Height
                f.ClientSize = New Size(f.ClientSize.Width, Math.Max(60, h + f.CaptionLabel.Height + 16))
            End If
            ' Buttons is only handed to FormLoad here, and no buttons appear on the window in this
            ' stub, unlike DevExpress, which draws the alert control's buttons on each alert
            ' window.
            RaiseEvent FormLoad(Me, New AlertFormLoadEventArgs(f) With {.Buttons = Buttons})
            Dim wa = Screen.PrimaryScreen.WorkingArea
            ' Every window goes to the same corner of the primary screen, so alerts shown together
            ' overlap in this stub, unlike DevExpress, which stacks them.
            f.Location = New Point(wa.Right - f.Width - 8, wa.Bottom - f.Height - 8)
            Dim t As New Timer() With {.Interval = Math.Max(500, AutoFormDelay)}
            AddHandler t.Tick, Sub()
                                   t.Stop() : t.Dispose()
                                   If Not f.IsDisposed Then f.Close()
                               End Sub
            AddHandler f.FormClosing, Sub(s, e)
                                          Dim a As New AlertFormClosingEventArgs(f, e.CloseReason)
                                          RaiseEvent FormClosing(Me, a)
                                          e.Cancel = a.Cancel
                                      End Sub
            AddHandler f.FormClosed, Sub()
                                         t.Stop()
                                         f.Dispose()
                                     End Sub
            If owner IsNot Nothing AndAlso Not owner.IsDisposed Then f.Show(owner) Else f.Show()
            t.Start()
        End Sub

        Private Shared Sub Apply(a As AppearanceObject, lb As Label)
            If a.Options.UseFont Then lb.Font = a.GetFont()
            If a.Options.UseForeColor Then lb.ForeColor = a.ForeColor
            If a.Options.UseBackColor Then lb.BackColor = a.BackColor
            Select Case a.TextOptions.HAlignment
                Case HorzAlignment.Center : lb.TextAlign = ContentAlignment.TopCenter
                Case HorzAlignment.Far : lb.TextAlign = ContentAlignment.TopRight
            End Select
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Localization

    ''' <summary>Bar/ribbon UI strings. AddToQuickAccessToolbarMenuItem = 24 as this program's code compares it by number too.</summary>
    Public Enum BarString
        None = 0
        AddCommandToToolBar = 1
        AddOrRemoveButtons = 2
        AddQuickAccessToolbarItem = 3
        AddRemoveButtons = 4
        AddRibbonMinimizeButtonToToolbar = 5
        Customization = 6
        Customize = 7
        CustomizeMinimizeRibbon = 8
        CustomizeQAT = 9
        CustomizeQATButton = 10
        CustomizeQuickAccessMenuItem = 11
        CustomizeQuickAccessToolbar = 12
        Minimize = 13
        MinimizeRibbon = 14
        NewGroup = 15
        PrintPreview = 16
        QuickAccessToolbarMinimizeRibbonItem = 17
        QuickToolbarCustomizeButton = 18
        RenameItem = 19
        RibbonContextMenuAddGalleryToToolbar = 20
        RibbonCustomizationMenu_ShowAboveRibbonText = 21
        RibbonToolbarBelow = 22
        ShowAboveRibbon = 23
        AddToQuickAccessToolbarMenuItem = 24
        ShowQATAboveRibbonMenuItem = 25
        ShowQATBelowRibbon = 26
        ShowQATBelowRibbonCaption = 27
        ShowQATText = 28
        ShowQuickAccessToolbar = 29
        ShowQuickAccessToolbarBelow = 30
        ShowSearchItem = 31
    End Enum

    ''' <summary>Gives the UI text of a BarString (English, from the enum names).</summary>
    Public Class BarLocalizer
        Public Shared Property Active As BarLocalizer = New BarLocalizer()

        Public Overridable Function GetLocalizedString(id As BarString) As String
            Select Case id
                Case BarString.AddToQuickAccessToolbarMenuItem, BarString.AddCommandToToolBar : Return "Add to Quick Access Toolbar"
                Case BarString.RibbonContextMenuAddGalleryToToolbar : Return "Add Gallery to Quick Access Toolbar"
                Case BarString.MinimizeRibbon, BarString.Minimize : Return "Minimize the Ribbon"
            End Select
            ' The text here is built from the enum name, so RenameItem gives "Rename Item", unlike
            ' DevExpress, which returns strings from its localized resources.
            Return System.Text.RegularExpressions.Regex.Replace(id.ToString().Replace("_", " "), "(?<=[a-z])(?=[A-Z])", " ")
        End Function
    End Class

End Namespace
