' Stand-in for the DevExpress WinForms suite (DevExpress.XtraSplashScreen, DevExpress.XtraWaitForm: wait and splash forms), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraWaitForm

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Base of splash and wait forms: a borderless window shown without taking the focus.</summary>
    Public Class SplashFormBase
        Inherits DevExpress.XtraEditors.XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>Receives SplashScreenManager.SendCommand.</summary>
        Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class

    Public Class SplashScreen
        Inherits SplashFormBase
    End Class

    ''' <summary>Shows a splash or wait form over a parent form without blocking the caller.
    ''' A form type that cannot be created is skipped silently; the visible state is still tracked.</summary>
    Public Class SplashScreenManager
        Inherits Component

        Private Shared sDefault As SplashScreenManager
        Private ReadOnly fParent As Form
        Private ReadOnly fFormType As Type
        Private fForm As SplashFormBase
        Private fVisible As Boolean

        ''' <summary>
        ''' useFadeIn and useFadeOut are ignored here, so forms appear and vanish at once; the
        ''' library fades them in and out when these are True.
        ''' </summary>
        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            fParent = parentForm
            fFormType = splashFormType
        End Sub

        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean, throwExceptionIfAlreadyOpened As Boolean)
            Me.New(parentForm, splashFormType, useFadeIn, useFadeOut)
        End Sub

        ''' <summary>
        ''' Stored but never read, so closing happens at once, whereas the library waits this many
        ''' milliseconds.
        ''' </summary>
        Public Property ClosingDelay As Integer

        ''' <summary>The manager of the last form shown by ShowForm (or by a manager's ShowWaitForm).</summary>
        Public Shared Property [Default] As SplashScreenManager
            Get
                Return sDefault
            End Get
            Set(value As SplashScreenManager)
                sDefault = value
            End Set
        End Property

        Public ReadOnly Property IsSplashFormVisible As Boolean
            Get
                Return fVisible
            End Get
        End Property

        Private Shared Sub OnFormThread(f As Control, action As Action)
            Try
                If f Is Nothing OrElse f.IsDisposed Then Return
                If f.InvokeRequired Then
                    f.Invoke(action)
                Else
                    action()
                End If
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' The form is created and shown on the calling thread, whereas the library runs splash and
        ''' wait forms on a thread of their own.
        ''' </summary>
        Private Sub ShowCore(type As Type)
            If fVisible Then Return
            fVisible = True
            sDefault = Me
            If type Is Nothing Then Return
            Try
                fForm = TryCast(Activator.CreateInstance(type), SplashFormBase)
            Catch
                fForm = Nothing
            End Try
            If fForm Is Nothing Then Return
            Try
                fForm.TopMost = True
                Dim p = fParent
                If p IsNot Nothing AndAlso Not p.IsDisposed AndAlso p.Visible Then
                    Dim r = p.Bounds
                    fForm.Location = New Point(r.X + (r.Width - fForm.Width) \ 2, r.Y + (r.Height - fForm.Height) \ 2)
                Else
                    Dim wa = Screen.PrimaryScreen.WorkingArea
                    fForm.Location = New Point(wa.X + (wa.Width - fForm.Width) \ 2, wa.Y + (wa.Height - fForm.Height) \ 2)
                End If
                fForm.Show()
                fForm.Refresh()
            Catch
            End Try
        End Sub

        Private Sub CloseCore()
            fVisible = False
            Dim f = fForm
            fForm = Nothing
            If f Is Nothing Then Return
            OnFormThread(f, Sub()
                                f.Close()
                                f.Dispose()
                            End Sub)
        End Sub

        Public Sub ShowWaitForm()
            ShowCore(fFormType)
        End Sub

        Public Sub CloseWaitForm()
            CloseCore()
        End Sub

        Public Sub SetWaitFormDescription(description As String)
            Dim w = TryCast(fForm, WaitForm)
            If w Is Nothing Then Return
            OnFormThread(w, Sub()
                                w.SetDescription(description)
                                w.Refresh()
                            End Sub)
        End Sub

        ''' <summary>Hands a command to the shown form's ProcessCommand.</summary>
        Public Sub SendCommand(cmd As [Enum], arg As Object)
            Dim f = fForm
            If f Is Nothing Then Return
            OnFormThread(f, Sub()
                                f.ProcessCommand(cmd, arg)
                                f.Refresh()
                            End Sub)
        End Sub

        ''' <summary>
        ''' throwExceptionIfAlreadyOpened is ignored: a form already shown through Default is closed
        ''' and replaced, where the library throws when the flag is True.
        ''' </summary>
        Public Shared Sub ShowForm(parentForm As Form, type As Type, useFadeIn As Boolean, useFadeOut As Boolean, throwExceptionIfAlreadyOpened As Boolean)
            If sDefault IsNot Nothing AndAlso sDefault.fVisible Then sDefault.CloseCore()
            Dim m As New SplashScreenManager(parentForm, type, useFadeIn, useFadeOut)
            m.ShowCore(type)
        End Sub

        ''' <summary>
        ''' throwExceptionIfAlreadyClosed is ignored, so closing with nothing open does nothing
        ''' here, where the library throws when the flag is True.
        ''' </summary>
        Public Shared Sub CloseForm(throwExceptionIfAlreadyClosed As Boolean)
            If sDefault IsNot Nothing Then sDefault.CloseCore()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso fForm IsNot Nothing Then CloseCore()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraWaitForm

    ''' <summary>A wait form: SetCaption/SetDescription are called by SplashScreenManager.</summary>
    Public Class WaitForm
        Inherits DevExpress.XtraSplashScreen.SplashFormBase

        Public Overridable Sub SetCaption(caption As String)
        End Sub

        Public Overridable Sub SetDescription(description As String)
        End Sub
    End Class

    ''' <summary>The "please wait" caption and description with a busy marker.</summary>
    Public Class ProgressPanel
        Inherits Control
        Private fCaption As String = "Please Wait"
        Private fDescription As String = "Loading ..."

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Caption As String
            Get
                Return fCaption
            End Get
            Set(value As String)
                fCaption = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property Description As String
            Get
                Return fDescription
            End Get
            Set(value As String)
                fDescription = If(value, "")
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property AppearanceCaption As New AppearanceObject()
        Public ReadOnly Property AppearanceDescription As New AppearanceObject()
        Public Property ImageHorzOffset As Integer
        Public Property WaitAnimationType As Object
        Public Property BarAnimationMotionType As Object
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Public Property ToolTipIconType As ToolTipIconType

        ''' <summary>
        ''' Paints a still dot; WaitAnimationType, BarAnimationMotionType and BorderStyle are never
        ''' read, unlike the library's panel, which animates its wait indicator.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x = 8 + ImageHorzOffset \ 2
            Using br As New SolidBrush(SystemColors.Highlight)
                e.Graphics.FillEllipse(br, x, Math.Max(0, (Height - 16) \ 2), 16, 16)
            End Using
            x += 24
            Dim capFont = If(AppearanceCaption.Options.UseFont, AppearanceCaption.Font, New Font(Font.FontFamily, 11.0F))
            Dim descFont = If(AppearanceDescription.Options.UseFont, AppearanceDescription.Font, Font)
            Dim y = 0
            TextRenderer.DrawText(e.Graphics, fCaption, capFont, New Point(x, y), ForeColor)
            y += capFont.Height
            TextRenderer.DrawText(e.Graphics, fDescription, descFont, New Point(x, y), ForeColor)
        End Sub
    End Class

End Namespace
