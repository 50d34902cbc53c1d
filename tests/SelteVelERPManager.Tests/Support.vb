Imports System.Threading
Imports App = SelteVel_ERP_Manager.My.MyProject

''' <summary>
''' Runs each test body on an STA thread of its own, as the program runs on its one UI thread: the program's default
''' form instances (My.Forms) belong to the thread that made them, so every test starts from fresh forms, and a test
''' that hangs does not hold up the next one.
''' </summary>
Friend Module Ui
    Public Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not o.InvokeRequired).ToList()
                                             Try
                                                 f.Dispose()
                                             Catch
                                             End Try
                                         Next
                                     End Try
                                 End Sub) With {.IsBackground = True}
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The UI thread did not finish the test body.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's default instances (My.Forms) on the UI thread.</summary>
    Public ReadOnly Property Forms As SelteVel_ERP_Manager.My.MyProject.MyForms
        Get
            Return App.Forms
        End Get
    End Property

    ''' <summary>The folder of the test assembly and the built program (the runner's own folder is the AppDomain's
    ''' base, and under xunit the entry assembly is the runner).</summary>
    Public ReadOnly Here As String = Path.GetDirectoryName(GetType(Ui).Assembly.Location)

    ''' <summary>Every control inside c, depth first.</summary>
    Public Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Each parent up to the form shows c's area inside its client area, and no sibling above covers it.</summary>
    Public Function SeenWhole(c As Control) As Boolean
        Dim r = c.RectangleToScreen(c.ClientRectangle)
        Do Until TypeOf c Is Form
            Dim p = c.Parent, i = p.Controls.GetChildIndex(c)
            If Not p.RectangleToScreen(p.ClientRectangle).Contains(r) OrElse p.Controls.Cast(Of Control)().Any(Function(s) s.Visible AndAlso p.Controls.GetChildIndex(s) < i AndAlso p.RectangleToScreen(s.Bounds).IntersectsWith(r)) Then Return False
            c = p
        Loop
        Return True
    End Function

    ''' <summary>Answers a file dialog (Mono's "DialogForm", open or save) as a user does: types the path into its
    ''' name box and presses Save or Open. False when d is no file dialog.</summary>
    Public Function FileDialogAccept(d As Form, file As String) As Boolean
        Dim box = AllControls(d).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        Dim ok = AllControls(d).OfType(Of Button)().FirstOrDefault(Function(b) {"&Save", "&Open", "Save", "Open"}.Contains(b.Text))
        If box Is Nothing OrElse ok Is Nothing Then Return False
        box.Text = file
        ok.PerformClick()
        Return True
    End Function

    ''' <summary>A right click on a cell: the grid builds its row menu (the form adds its items) and the test takes it instead of showing it.</summary>
    Public Function RightClick(grid As DevExpress.XtraGrid.GridControl, view As DevExpress.XtraGrid.Views.Grid.GridView, handle As Integer, field As String) As DevExpress.XtraGrid.Menu.GridViewMenu
        Dim menu As DevExpress.XtraGrid.Menu.GridViewMenu = Nothing
        Dim take = Sub(s As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)
                       menu = e.Menu
                       e.Allow = False
                   End Sub
        AddHandler view.PopupMenuShowing, take
        view.FocusedRowHandle = handle
        view.FocusedColumn = view.Columns(field)
        Ui.Pump(100)
        Dim dgv = Ui.AllControls(grid).OfType(Of DataGridView)().First()
        Dim r = dgv.GetCellDisplayRectangle(dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag Is view.Columns(field)).Index, handle, False)
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New MouseEventArgs(MouseButtons.Right, 1, r.X + 5, r.Y + 5, 0)})
        RemoveHandler view.PopupMenuShowing, take
        Return menu
    End Function

    ''' <summary>Lets the message loop run for a while (timers, painting, posted events).</summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub
End Module

''' <summary>
''' Answers the modal windows the program opens while a test drives it, as a user would: every tick it
''' records the texts of each modal form that is not the one under test and closes it with the answer the
''' test chose for it (by default the form's cancel/close).
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    ''' <summary>Given the dialog, return the DialogResult to close it with, or Nothing to leave it open. By default a
    ''' message box is answered OK and any other dialog is cancelled.</summary>
    Public Answer As Func(Of Form, DialogResult?) = Function(f) If(IsMessageBox(f), DialogResult.OK, DialogResult.Cancel)
    ''' <summary>Called once for each newly seen dialog before it is answered (e.g. to fill an editor).</summary>
    Public OnDialog As Action(Of Form)
    Private ReadOnly Timer As New System.Windows.Forms.Timer With {.Interval = 150}
    Private ReadOnly Described As New HashSet(Of Form)
    Private ReadOnly Handled As New HashSet(Of Form)
    Private ReadOnly Ready As New HashSet(Of Form)

    Public Sub New()
        AddHandler Timer.Tick, AddressOf Tick
        Timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        ' A dialog is driven from the tick after the one that first saw it: a form whose Load calls
        ' Application.DoEvents is already shown while Load runs, and must not be driven before Load ends.
        For Each f In open
            If Described.Add(f) Then
                Seen.Add(Describe(f))
            ElseIf Handled.Add(f) Then
                OnDialog?.Invoke(f)
            End If
        Next
        ' Only the topmost dialog is answered, one tick after it was driven, so that a dialog whose Load
        ' shows a message box of its own is not closed while it is still loading.
        If open.Count = 0 Then Return
        Dim top = open.Last()
        If Handled.Contains(top) AndAlso Not Ready.Add(top) Then
            Dim r = Answer(top)
            If r.HasValue Then
                top.DialogResult = r.Value
                top.Close()
            End If
        End If
    End Sub

    ''' <summary>What a dialog shows: its type, title and texts. Mono's MessageBox (the program's MsgBox) draws its
    ''' text itself, so that is read from the form's fields.</summary>
    Public Shared Function Describe(f As Form) As String
        Dim texts = AllTexts(f)
        If f.GetType().Name = "MessageBoxForm" Then
            texts = texts.Concat(f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                 Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))))
        End If
        Return f.GetType().Name & ": " & f.Text & " | " & String.Join(" | ", texts)
    End Function

    Public Shared Function AllTexts(c As Control) As IEnumerable(Of String)
        Return Ui.AllControls(c).Select(Function(x) x.Text).Where(Function(t) Not String.IsNullOrWhiteSpace(t))
    End Function

    ''' <summary>A message box: the program's XtraMessageBox or Mono's own (MsgBox).</summary>
    Public Shared Function IsMessageBox(f As Form) As Boolean
        Return f.GetType().Name.Contains("MessageBox")
    End Function

    Public Function SawText(part As String) As Boolean
        Return Seen.Any(Function(s) s.Contains(part))
    End Function

    ''' <summary>All that was seen, a line a dialog (for the message of a failed assertion).</summary>
    Public ReadOnly Property Log As String
        Get
            Return String.Join(vbLf, Seen)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Stop()
        Timer.Dispose()
    End Sub
End Class

''' <summary>
''' A DialogWatcher that drives the dialogs as the test tells it. The step given for a dialog (by its type name or a
''' text it shows; Other for any other dialog but a message box) runs once the dialog is open, posted to the message
''' loop so that the dialogs it opens in turn are answered too; the dialog stays open while its step runs. As they
''' open, input boxes get the next of Inputs and Mono's file dialogs the next of Files. Then a message box gets
''' MessageAnswer, or Yes if it asks a question (has a Yes button) whose text holds YesTo ("" for every question);
''' any other dialog still open is cancelled, or with LeaveOpen left open (for its step or itself to close) unless
''' its type is named in Dismiss. A step that fails is recorded as "STEP FAILED: ..." and closes its dialog.
''' </summary>
Public Class Driver
    Inherits DialogWatcher

    Public ReadOnly Inputs As New Queue(Of Object)
    Public ReadOnly Files As New Queue(Of String)
    Public MessageAnswer As DialogResult = DialogResult.OK
    Public YesTo As String
    Public LeaveOpen As Boolean
    Public ReadOnly Dismiss As New List(Of String)
    Public Other As Action(Of Form)
    Private ReadOnly Steps As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly TextSteps As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Busy As New HashSet(Of Form)

    Public Sub New(ParamArray inputs() As Object)
        For Each v In inputs
            Me.Inputs.Enqueue(v)
        Next
        Answer = AddressOf Decide
        OnDialog = AddressOf Opened
    End Sub

    Public Sub [On](Of T As Form)(st As Action(Of T))
        Steps(GetType(T).Name) = Sub(f) st(DirectCast(f, T))
    End Sub

    Public Sub [On](typeName As String, st As Action(Of Form))
        Steps(typeName) = st
    End Sub

    Public Sub OnText(text As String, st As Action(Of Form))
        TextSteps(text) = st
    End Sub

    Private Sub Opened(f As Form)
        Dim ed = Ui.AllControls(f).OfType(Of DevExpress.XtraEditors.BaseEdit)().FirstOrDefault()
        If TypeOf f Is DevExpress.XtraEditors.XtraMessageBoxForm AndAlso ed IsNot Nothing AndAlso Inputs.Count > 0 Then ed.EditValue = Inputs.Dequeue()
        Dim st As Action(Of Form) = Nothing
        If f.GetType().Name = "DialogForm" AndAlso Files.Count > 0 Then
            Dim file = Files.Dequeue()
            st = Sub(d) Ui.FileDialogAccept(d, file)
        ElseIf Not Steps.TryGetValue(f.GetType().Name, st) Then
            Dim key = TextSteps.Keys.FirstOrDefault(Function(k) Describe(f).Contains(k))
            st = If(key IsNot Nothing, TextSteps(key), If(IsMessageBox(f), Nothing, Other))
        End If
        If st Is Nothing Then Return
        Busy.Add(f)
        f.BeginInvoke(New Action(Sub()
                                     Try
                                         st(f)
                                     Catch ex As Exception
                                         Seen.Add("STEP FAILED: " & ex.ToString())
                                         f.Close()
                                     Finally
                                         Busy.Remove(f)
                                     End Try
                                 End Sub))
    End Sub

    Private Function Decide(f As Form) As DialogResult?
        If Busy.Contains(f) Then Return Nothing
        If Not IsMessageBox(f) Then Return If(LeaveOpen AndAlso Not Dismiss.Contains(f.GetType().Name), New DialogResult?(), DialogResult.Cancel)
        Dim question = Ui.AllControls(f).OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = "Yes")
        Return If(question AndAlso YesTo IsNot Nothing AndAlso Describe(f).Contains(YesTo), DialogResult.Yes, MessageAnswer)
    End Function

    ''' <summary>Asserts that no step failed, that the program showed no unexpected error, and each of the messages.</summary>
    Public Sub Check(ParamArray messages() As String)
        Assert.False(SawText("STEP FAILED") OrElse SawText("Μη Αναμενόμενο Σφάλμα"), Log)
        For Each m In messages
            Assert.True(SawText(m), m & vbLf & Log)
        Next
    End Sub
End Class

''' <summary>
''' stubs/LocalServers (SMTP, SMS gateway, tax-number service, update FTP/HTTP), started once for the test run on free
''' ports of 127.0.0.1, as a user would start it; it keeps mails and SMS under OutDir.
''' </summary>
Friend Module Servers
    Public SmtpPort, HttpPort, FtpPort As Integer
    Public OutDir As String
    Private Proc As Process

    Public Sub Start()
        If Proc IsNot Nothing Then Return
        SmtpPort = FreePort() : HttpPort = FreePort() : FtpPort = FreePort()
        OutDir = Path.Combine(Path.GetTempPath(), "erp-tests-servers-" & Process.GetCurrentProcess().Id & "-" & AppDomain.CurrentDomain.Id)
        Dim exe = Path.Combine(Here, "LocalServers.exe")
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" --smtp-port {1} --http-port {2} --ftp-port {3} --out ""{4}"" --update-root ""{5}"" --registry ""{6}""",
                                                               exe, SmtpPort, HttpPort, FtpPort, OutDir, DataFile("update-root"), DataFile("taxis-registry.xml"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Proc = Process.Start(info)
        ' Stopped when the run ends, or when the domain that started it (the upgrade test's own) is unloaded.
        Dim [stop] As EventHandler = Sub()
                                         If Not Proc.HasExited Then Proc.Kill()
                                         If Directory.Exists(OutDir) Then Directory.Delete(OutDir, True)
                                     End Sub
        AddHandler AppDomain.CurrentDomain.ProcessExit, [stop]
        AddHandler AppDomain.CurrentDomain.DomainUnload, [stop]
        Do
            Dim line = Proc.StandardOutput.ReadLine()
            If line Is Nothing Then Throw New InvalidOperationException("LocalServers did not start.")
            If line.EndsWith(" ready") Then Exit Do
        Loop
        Dim drain As New Threading.Thread(Sub() Proc.StandardOutput.ReadToEnd()) With {.IsBackground = True}
        drain.Start()
    End Sub

    ''' <summary>A file of stubs/LocalServers in the tree the tests were built from.</summary>
    Private Function DataFile(name As String) As String
        Dim dir = Here
        Do Until File.Exists(Path.Combine(dir, "stubs", "LocalServers", "LocalServers.vbproj"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "stubs", "LocalServers", name)
    End Function


    Public Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function
End Module
