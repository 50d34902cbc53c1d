' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: XtraMessageBox, XtraInputBox, XtraDialog, file and folder dialogs), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    ''' <summary>The modal window of XtraMessageBox, XtraInputBox and XtraDialog (tests find it in Application.OpenForms).</summary>
    Public Class XtraMessageBoxForm
        Inherits XtraForm

        Private ReadOnly fButtons As New FlowLayoutPanel() With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft,
            .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New Padding(6)}
        Private ReadOnly fBody As New TableLayoutPanel() With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 1, .Padding = New Padding(10)}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
            MinimumSize = New Size(260, 120)
            fBody.AutoSize = True
            fBody.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            fBody.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            Controls.Add(fBody)
            Controls.Add(fButtons)
        End Sub

        ''' <summary>The message text shown.</summary>
        Public Property Message As String

        Friend Sub SetIcon(icon As MessageBoxIcon)
            Dim ic As Icon = Nothing
            Select Case icon
                Case MessageBoxIcon.Error : ic = SystemIcons.Error
                Case MessageBoxIcon.Warning : ic = SystemIcons.Warning
                Case MessageBoxIcon.Question : ic = SystemIcons.Question
                Case MessageBoxIcon.Information : ic = SystemIcons.Information
            End Select
            If ic IsNot Nothing Then
                fBody.Controls.Add(New PictureBox() With {.Image = ic.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(0, 0, 10, 0)}, 0, 0)
            End If
        End Sub

        Friend Sub SetContent(c As Control)
            fBody.Controls.Add(c, 1, 0)
        End Sub

        Friend Sub SetText(text As String)
            Message = text
            Dim maxW = Math.Max(300, Math.Min(700, Screen.PrimaryScreen.WorkingArea.Width \ 2))
            SetContent(New Label() With {.Name = "message", .Text = text, .AutoSize = True, .MaximumSize = New Size(maxW, 0), .Anchor = AnchorStyles.Left,
                .Margin = New Padding(0, 6, 0, 6)})
        End Sub

        ''' <summary>Adds the buttons; defaultButton is the index of the button that Enter presses.</summary>
        Friend Sub SetButtons(results As DialogResult(), defaultButton As Integer)
            Dim made As New List(Of Button)
            For Each r In results
                Dim b As New Button() With {.Text = ButtonText(r), .DialogResult = r, .MinimumSize = New Size(80, 26), .AutoSize = True, .Name = "btn" & r.ToString()}
                made.Add(b)
            Next
            For i = made.Count - 1 To 0 Step -1
                fButtons.Controls.Add(made(i))
            Next
            If made.Count > 0 Then
                Dim d = made(Math.Max(0, Math.Min(defaultButton, made.Count - 1)))
                AcceptButton = d
                ActiveControl = d
                Dim cancel = made.FirstOrDefault(Function(b) b.DialogResult = DialogResult.Cancel)
                If cancel Is Nothing AndAlso made.Count = 1 Then cancel = made(0)
                If cancel Is Nothing Then cancel = made.FirstOrDefault(Function(b) b.DialogResult = DialogResult.No)
                If cancel IsNot Nothing Then CancelButton = cancel
            End If
        End Sub

        Private Shared Function ButtonText(r As DialogResult) As String
            Select Case r
                Case DialogResult.OK : Return "OK"
                Case DialogResult.Cancel : Return "Cancel"
                Case DialogResult.Yes : Return "Yes"
                Case DialogResult.No : Return "No"
                Case DialogResult.Abort : Return "Abort"
                Case DialogResult.Retry : Return "Retry"
                Case DialogResult.Ignore : Return "Ignore"
            End Select
            Return r.ToString()
        End Function

        Friend Shared Function ResultsOf(buttons As MessageBoxButtons) As DialogResult()
            Select Case buttons
                Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
                Case Else : Return {DialogResult.OK}
            End Select
        End Function

        ''' <summary>Shows the window modally over the owner (or the active form) and returns the choice.</summary>
        Friend Function ShowModal(owner As IWin32Window) As DialogResult
            If owner Is Nothing Then owner = Form.ActiveForm
            Dim of_ = TryCast(owner, Form)
            If of_ IsNot Nothing AndAlso (of_.IsDisposed OrElse Not of_.Visible) Then owner = Nothing
            If owner Is Nothing Then StartPosition = FormStartPosition.CenterScreen
            If of_ IsNot Nothing AndAlso of_.Icon IsNot Nothing Then Icon = of_.Icon
            Try
                If owner IsNot Nothing Then Return ShowDialog(owner)
                Return ShowDialog()
            Catch ex As InvalidOperationException
                Return ShowDialog()
            End Try
        End Function
    End Class

    Public Class XtraMessageShowingArgs
        Inherits EventArgs
        Public Sub New(form As Form)
            Me.Form = form
        End Sub
        Public ReadOnly Property Form As Form
    End Class

    Public Delegate Sub XtraMessageShowingEventHandler(sender As Object, e As XtraMessageShowingArgs)

    ''' <summary>Settings of one message box.</summary>
    Public Class XtraMessageBoxArgs
        Public Sub New()
        End Sub
        Public Property Owner As IWin32Window
        Public Property Text As String = ""
        Public Property Caption As String = ""
        Public Property Buttons As DialogResult() = {DialogResult.OK}
        Public Property DefaultButtonIndex As Integer
        ''' <summary>
        ''' Only stored and never read here: every message goes into a plain Label, so HTML-style
        ''' tags show as literal text, whereas DevExpress formats them when AllowHtmlText is set.
        ''' </summary>
        Public Property AllowHtmlText As DefaultBoolean
        ''' <summary>
        ''' Only stored and never read here: no window built in this stub takes a skin or paint
        ''' style from it, whereas DevExpress paints its dialogs with the given look and feel.
        ''' </summary>
        Public Property LookAndFeel As UserLookAndFeel
        Public Event Showing As XtraMessageShowingEventHandler
        Friend Sub RaiseShowing(f As Form)
            RaiseEvent Showing(Me, New XtraMessageShowingArgs(f))
        End Sub
    End Class

    ''' <summary>A modal message box with the given buttons and icon; returns the button the user chose.</summary>
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Private Shared Function ShowCore(owner As IWin32Window, text As String, caption As String, results As DialogResult(), icon As MessageBoxIcon,
                                         defaultIndex As Integer) As DialogResult
            Using f As New XtraMessageBoxForm()
                f.Text = If(caption, "")
                f.SetIcon(icon)
                f.SetText(If(text, ""))
                f.SetButtons(results, defaultIndex)
                Return f.ShowModal(owner)
            End Using
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return ShowCore(Nothing, text, caption, XtraMessageBoxForm.ResultsOf(buttons), icon, 0)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return ShowCore(owner, text, caption, XtraMessageBoxForm.ResultsOf(buttons), icon, 0)
        End Function

    End Class

    ''' <summary>Settings of an input box: the prompt, caption, editor and starting value.</summary>
    Public Class XtraInputBoxArgs
        Inherits XtraMessageBoxArgs
        Public Sub New()
            Buttons = {DialogResult.OK, DialogResult.Cancel}
        End Sub
        Public Sub New(owner As IWin32Window, prompt As String, caption As String, defaultResponse As Object)
            Me.New()
            Me.Owner = owner
            Me.Prompt = prompt
            Me.Caption = caption
            Me.DefaultResponse = defaultResponse
        End Sub
        Public Sub New(lookAndFeel As UserLookAndFeel, owner As IWin32Window, prompt As String, title As String, defaultResponse As Object,
                       buttons As DialogResult(), defaultButtonIndex As Integer, allowHtmlText As DefaultBoolean)
            Me.New(owner, prompt, title, defaultResponse)
            Me.LookAndFeel = lookAndFeel
            If buttons IsNot Nothing Then Me.Buttons = buttons
            Me.DefaultButtonIndex = defaultButtonIndex
            Me.AllowHtmlText = allowHtmlText
        End Sub

        Public Property Prompt As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Public Property Editor As BaseEdit
        Public Property DefaultResponse As Object
    End Class

    ''' <summary>A modal input box; returns the editor's value, or Nothing when cancelled.</summary>
    Public NotInheritable Class XtraInputBox
        Private Sub New()
        End Sub

        Public Shared Function Show(args As XtraInputBoxArgs) As Object
            Dim ed = If(args.Editor, CType(New TextEdit(), BaseEdit))
            If args.DefaultResponse IsNot Nothing Then ed.EditValue = args.DefaultResponse
            Using f As New XtraMessageBoxForm()
                f.Text = If(args.Caption, "")
                Dim panel As New TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 1, .RowCount = 2, .Margin = Padding.Empty}
                panel.Controls.Add(New Label() With {.Text = If(args.Prompt, ""), .AutoSize = True, .Margin = New Padding(0, 0, 0, 4)}, 0, 0)
                ed.Width = 300
                ed.Dock = DockStyle.None
                panel.Controls.Add(ed, 0, 1)
                f.SetContent(panel)
                f.SetButtons(If(args.Buttons, {DialogResult.OK, DialogResult.Cancel}), args.DefaultButtonIndex)
                AddHandler f.Shown, Sub(s, e)
                                        ed.Focus()
                                        ed.SelectAll()
                                    End Sub
                args.RaiseShowing(f)
                Dim r = f.ShowModal(args.Owner)
                panel.Controls.Remove(ed)
                If r = DialogResult.OK OrElse r = DialogResult.Yes Then Return ed.EditValue
                Return Nothing
            End Using
        End Function

        ''' <summary>An input box with a text editor; returns the typed text ("" when cancelled).</summary>
        Public Shared Function Show(prompt As String, title As String, defaultResponse As String) As String
            Dim r = Show(New XtraInputBoxArgs(Nothing, prompt, title, defaultResponse))
            If r Is Nothing Then Return ""
            Return Convert.ToString(r)
        End Function


    End Class

    ''' <summary>A modal dialog hosting the given control with the given buttons.</summary>
    Public NotInheritable Class XtraDialog
        Private Sub New()
        End Sub

        Private Shared Function ShowCore(owner As IWin32Window, content As Control, caption As String, buttons As MessageBoxButtons,
                                         icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Using f As New XtraMessageBoxForm()
                f.Text = If(caption, "")
                f.SetIcon(icon)
                content.Dock = DockStyle.None
                f.SetContent(content)
                f.SetButtons(XtraMessageBoxForm.ResultsOf(buttons), If(defaultButton = MessageBoxDefaultButton.Button2, 1, If(defaultButton = MessageBoxDefaultButton.Button3, 2, 0)))
                Dim r = f.ShowModal(owner)
                If content.Parent IsNot Nothing Then content.Parent.Controls.Remove(content)
                Return r
            End Using
        End Function

        Public Shared Function Show(content As Control, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return ShowCore(Nothing, content, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        ''' <summary>
        ''' The lookAndFeel argument is ignored, so this overload behaves exactly like the one
        ''' above; DevExpress applies it to the dialog's appearance.
        ''' </summary>
        Public Shared Function Show(lookAndFeel As UserLookAndFeel, content As Control, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return ShowCore(Nothing, content, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End Function
    End Class

    ''' <summary>Common part of the file dialogs: hands on to the WinForms dialog.</summary>
    Public MustInherit Class XtraFileDialogBase
        Inherits Component
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public Property Title As String = ""
        Public Property InitialDirectory As String = ""
        Public Property RestoreDirectory As Boolean
        Public Property AddExtension As Boolean = True

        Protected MustOverride Function CreateDialog() As FileDialog

        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Form.ActiveForm)
        End Function

        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            Using d = CreateDialog()
                d.FileName = If(FileName, "")
                d.Filter = If(Filter, "")
                d.Title = If(Title, "")
                d.InitialDirectory = If(InitialDirectory, "")
                d.RestoreDirectory = RestoreDirectory
                d.AddExtension = AddExtension
                Dim r = If(owner IsNot Nothing, d.ShowDialog(owner), d.ShowDialog())
                If r = DialogResult.OK Then
                    FileName = d.FileName
                    ' As with the Windows dialogs, the chosen file's folder becomes the current directory (the program
                    ' opens picked scripts by their bare name), unless RestoreDirectory.
                    If Not RestoreDirectory AndAlso FileName <> "" Then Environment.CurrentDirectory = IO.Path.GetDirectoryName(IO.Path.GetFullPath(FileName))
                End If
                Return r
            End Using
        End Function
    End Class

    Public Class XtraSaveFileDialog
        Inherits XtraFileDialogBase
        Public Sub New()
        End Sub
        Protected Overrides Function CreateDialog() As FileDialog
            Return New SaveFileDialog()
        End Function
    End Class

    Public Class XtraOpenFileDialog
        Inherits XtraFileDialogBase
        Public Sub New()
        End Sub
        Protected Overrides Function CreateDialog() As FileDialog
            Return New OpenFileDialog()
        End Function
    End Class

    Public Class XtraFolderBrowserDialog
        Inherits Component
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property SelectedPath As String = ""
        Public Property Description As String = ""
        Public Property Title As String = ""
        Public Property UseParentFormIcon As Boolean

        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Form.ActiveForm)
        End Function

        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            ' Title never becomes the window caption here, as it would in DevExpress; it is only
            ' shown as the description text when Description is empty.
            Using d As New FolderBrowserDialog() With {.SelectedPath = If(SelectedPath, ""),
                .Description = If(String.IsNullOrEmpty(Description), If(Title, ""), Description)}
                Dim r = If(owner IsNot Nothing, d.ShowDialog(owner), d.ShowDialog())
                If r = DialogResult.OK Then SelectedPath = d.SelectedPath
                Return r
            End Using
        End Function
    End Class

End Namespace
