' Stand-in for the Task Scheduler managed wrapper (Microsoft.Win32.TaskScheduler) and the Task Scheduler
' COM interop (TaskScheduler), written from this program's calls.
' There is no Windows scheduler here: the tasks registered through it are kept in an XML file in the
' user's application-data folder, so a later find (also in a later run) sees them; nothing runs them.
Imports System.IO
Imports System.Xml.Linq

Namespace Microsoft.Win32.TaskScheduler

    Public Enum TaskLogonType
        Password = 1
    End Enum

    Public Enum TaskCreation
        CreateOrUpdate = 6
    End Enum

    Public Class RegistrationInfo
        Public Property Author As String
        Public Property Description As String
    End Class

    Public Class TaskPrincipal
        Public Property LogonType As TaskLogonType
    End Class

    Public Class DailyTrigger
        Public Property StartBoundary As DateTime
        Public Property DaysInterval As Short = 1
        Public Property Enabled As Boolean = True
        Public Property ExecutionTimeLimit As TimeSpan
    End Class

    Public Class ExecAction
        Public Property Path As String
        Public Property Arguments As String
        Public Property WorkingDirectory As String

        Public Sub New(path As String, arguments As String, workingDirectory As String)
            Me.Path = path
            Me.Arguments = arguments
            Me.WorkingDirectory = workingDirectory
        End Sub
    End Class

    Public Class TriggerCollection
        Inherits List(Of DailyTrigger)
    End Class

    Public Class ActionCollection
        Inherits List(Of ExecAction)
    End Class

    Public Class TaskDefinition
        Public ReadOnly Property RegistrationInfo As New RegistrationInfo
        Public ReadOnly Property Principal As New TaskPrincipal
        Public ReadOnly Property Triggers As New TriggerCollection
        Public ReadOnly Property Actions As New ActionCollection
    End Class

    Public Class Task
        Public ReadOnly Property Name As String

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class TaskFolder
        ''' <summary>
        ''' createType and sddl are not read: the task is always replaced and no security is set.
        ''' The password is neither stored nor checked, whereas Windows Task Scheduler refuses a
        ''' Password logon whose user or password is wrong.
        ''' </summary>
        Public Function RegisterTaskDefinition(path As String, definition As TaskDefinition, createType As TaskCreation, userId As String, password As String, logonType As TaskLogonType, sddl As String) As Task
            Dim name = TaskStore.TaskName(path)
            Dim doc = TaskStore.Load()
            TaskStore.Find(doc, name)?.Remove()
            ' The task as given, without its password.
            doc.Root.Add(New XElement("Task",
                New XAttribute("Name", name),
                New XElement("Author", definition.RegistrationInfo.Author),
                New XElement("Description", definition.RegistrationInfo.Description),
                New XElement("UserId", userId),
                New XElement("LogonType", logonType.ToString()),
                definition.Triggers.Select(Function(t) New XElement("DailyTrigger",
                    New XAttribute("StartBoundary", t.StartBoundary.ToString("s")),
                    New XAttribute("DaysInterval", t.DaysInterval),
                    New XAttribute("Enabled", t.Enabled),
                    New XAttribute("ExecutionTimeLimit", t.ExecutionTimeLimit.ToString()))),
                definition.Actions.Select(Function(a) New XElement("Exec",
                    New XAttribute("Path", a.Path),
                    New XAttribute("Arguments", If(a.Arguments, "")),
                    New XAttribute("WorkingDirectory", If(a.WorkingDirectory, ""))))))
            TaskStore.Save(doc)
            Return New Task(name)
        End Function

        Public Sub DeleteTask(name As String, Optional exceptionOnNotExists As Boolean = True)
            Dim doc = TaskStore.Load()
            Dim el = TaskStore.Find(doc, TaskStore.TaskName(name))
            If el Is Nothing Then
                If exceptionOnNotExists Then Throw New FileNotFoundException("The task does not exist: " & name)
                Return
            End If
            el.Remove()
            TaskStore.Save(doc)
        End Sub
    End Class

    Public Class TaskService
        Implements IDisposable

        Private Shared _instance As TaskService

        Public Shared ReadOnly Property Instance As TaskService
            Get
                If _instance Is Nothing Then _instance = New TaskService()
                Return _instance
            End Get
        End Property

        Public ReadOnly Property RootFolder As New TaskFolder

        Public Function NewTask() As TaskDefinition
            Return New TaskDefinition
        End Function

        ''' <summary>
        ''' searchAllFolders is ignored because the store has only a root folder. The managed
        ''' wrapper also searches subfolders when it is True.
        ''' </summary>
        Public Function FindTask(name As String, Optional searchAllFolders As Boolean = True) As Task
            Dim el = TaskStore.Find(TaskStore.Load(), TaskStore.TaskName(name))
            Return If(el Is Nothing, Nothing, New Task(el.@Name))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ' The XML file that holds the registered tasks (all in the root folder).
    Friend Module TaskStore
        Friend ReadOnly Property FilePath As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "TaskScheduler", "Tasks.xml")
            End Get
        End Property

        Friend Function TaskName(path As String) As String
            Return If(path, "").Replace("/", "\").TrimStart("\"c)
        End Function

        Friend Function Load() As XDocument
            If File.Exists(FilePath) Then Return XDocument.Load(FilePath)
            Return New XDocument(New XElement("Tasks"))
        End Function

        Friend Sub Save(doc As XDocument)
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
            doc.Save(FilePath)
        End Sub

        Friend Function Find(doc As XDocument, name As String) As XElement
            Return doc.Root.Elements("Task").FirstOrDefault(Function(t) String.Equals(t.@Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Function Names() As List(Of String)
            Return Load().Root.Elements("Task").Select(Function(t) t.@Name).ToList()
        End Function
    End Module

End Namespace

Namespace TaskScheduler

    Public Interface IRegisteredTask
        ReadOnly Property Name As String
    End Interface

    Public Interface IRegisteredTaskCollection
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(index As Object) As IRegisteredTask
    End Interface

    Public Interface ITaskFolder
        Function GetTasks(flags As Integer) As IRegisteredTaskCollection
    End Interface

    Public Interface ITaskService
        Sub Connect(Optional serverName As Object = Nothing, Optional user As Object = Nothing, Optional domain As Object = Nothing, Optional password As Object = Nothing)
        Function GetFolder(path As String) As ITaskFolder
    End Interface

    Public Class TaskScheduler
        Implements ITaskService

        ''' <summary>
        ''' The body is empty. The COM service connects to the Task Scheduler of the local or named
        ''' computer with the given credentials.
        ''' </summary>
        Public Sub Connect(Optional serverName As Object = Nothing, Optional user As Object = Nothing, Optional domain As Object = Nothing, Optional password As Object = Nothing) Implements ITaskService.Connect
        End Sub

        ' The root folder ("" or "\") holds every task of the store.
        Public Function GetFolder(path As String) As ITaskFolder Implements ITaskService.GetFolder
            Dim p = If(path, "").Replace("/", "\")
            If p <> "" AndAlso p <> "\" Then Throw New IO.DirectoryNotFoundException("The folder does not exist: " & path)
            Return New RootTaskFolder
        End Function
    End Class

    Friend Class RootTaskFolder
        Implements ITaskFolder

        ''' <summary>
        ''' flags is ignored, and the store holds no hidden tasks. In the COM interface a value of 1
        ''' also lists hidden tasks.
        ''' </summary>
        Public Function GetTasks(flags As Integer) As IRegisteredTaskCollection Implements ITaskFolder.GetTasks
            Return New RegisteredTaskCollection(Global.Microsoft.Win32.TaskScheduler.TaskStore.Names())
        End Function
    End Class

    Friend Class RegisteredTask
        Implements IRegisteredTask

        Public ReadOnly Property Name As String Implements IRegisteredTask.Name

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ' 1-based, as the COM collection.
    Friend Class RegisteredTaskCollection
        Implements IRegisteredTaskCollection

        Private ReadOnly _names As List(Of String)

        Public Sub New(names As List(Of String))
            _names = names
        End Sub

        Public ReadOnly Property Count As Integer Implements IRegisteredTaskCollection.Count
            Get
                Return _names.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Object) As IRegisteredTask Implements IRegisteredTaskCollection.Item
            Get
                ' Only a number works as the index here; the COM collection also accepts a task
                ' name.
                Return New RegisteredTask(_names(CInt(index) - 1))
            End Get
        End Property
    End Class

End Namespace
