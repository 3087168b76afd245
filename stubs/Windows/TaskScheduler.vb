' Stands in for Microsoft.Win32.TaskScheduler (the managed wrapper of Windows Task Scheduler):
' the members the setting forms call to register, find, switch off and delete daily tasks.
' Each task of the root folder is kept as one file <name>.task (Key=Value lines, UTF-8) in the
' folder named by the environment variable TASKSCHEDULER_DIR, or else in
' <local application data>/TaskScheduler. Tasks are stored only; nothing runs them.
Namespace Microsoft.Win32.TaskScheduler
    Public Enum TaskLogonType
        None = 0
        Password = 1
        S4U = 2
        InteractiveToken = 3
        Group = 4
        ServiceAccount = 5
        InteractiveTokenOrPassword = 6
    End Enum

    Public Enum TaskRunLevel
        LUA = 0
        Highest = 1
    End Enum

    Public Class TaskService
        Implements IDisposable

        Public Shared ReadOnly Property StoreFolder As String
            Get
                Dim dir As String = Environment.GetEnvironmentVariable("TASKSCHEDULER_DIR")
                If String.IsNullOrEmpty(dir) Then dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TaskScheduler")
                Return dir
            End Get
        End Property

        Public ReadOnly Property RootFolder As New TaskFolder

        Public Function NewTask() As TaskDefinition
            Return New TaskDefinition
        End Function

        Public Function GetTask(taskPath As String) As Task
            ' Only names in the root folder are found here. A path such as \Sub\Task gives
            ' Nothing, where the library would look the task up in that subfolder.
            Return RootFolder.GetTasks().FirstOrDefault(Function(t) String.Equals(t.Name, taskPath.TrimStart("\"c), StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' Does nothing in this stub. The library's TaskService.Dispose releases its connection to
        ''' the Task Scheduler service.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TaskFolder
        Public Function GetTasks() As TaskCollection
            Dim tasks As New TaskCollection
            If IO.Directory.Exists(TaskService.StoreFolder) Then
                For Each f As String In IO.Directory.GetFiles(TaskService.StoreFolder, "*.task").OrderBy(Function(x) x)
                    tasks.Add(New Task(IO.Path.GetFileNameWithoutExtension(f), TaskDefinition.Load(f)))
                Next
            End If
            Return tasks
        End Function

        Public Function RegisterTaskDefinition(path As String, definition As TaskDefinition) As Task
            IO.Directory.CreateDirectory(TaskService.StoreFolder)
            definition.Save(IO.Path.Combine(TaskService.StoreFolder, path & ".task"))
            Return New Task(path, definition)
        End Function

        Public Sub DeleteTask(name As String, Optional exceptionOnNotExists As Boolean = True)
            Dim f As String = IO.Path.Combine(TaskService.StoreFolder, name & ".task")
            If IO.File.Exists(f) Then
                IO.File.Delete(f)
            ElseIf exceptionOnNotExists Then
                Throw New IO.FileNotFoundException("The task does not exist.", name)
            End If
        End Sub
    End Class

    Public Class TaskCollection
        Inherits List(Of Task)
    End Class

    Public Class Task
        Public ReadOnly Property Name As String
        Public ReadOnly Property Definition As TaskDefinition

        Public Sub New(name As String, definition As TaskDefinition)
            Me.Name = name
            Me.Definition = definition
        End Sub

        Public ReadOnly Property Enabled As Boolean
            Get
                Return Definition.Settings.Enabled
            End Get
        End Property
    End Class

    Public Class TaskDefinition
        Public ReadOnly Property RegistrationInfo As New TaskRegistrationInfo
        Public ReadOnly Property Settings As New TaskSettings
        Public ReadOnly Property Principal As New TaskPrincipal
        Public ReadOnly Property Triggers As New List(Of DailyTrigger)
        Public ReadOnly Property Actions As New List(Of ExecAction)

        ''' <summary>
        ''' Only Enabled, the daily triggers and the exec actions are written. The principal, the
        ''' registration description and the other settings are not kept, so a task read back has
        ''' their defaults. The library registers all of them.
        ''' </summary>
        Friend Sub Save(file As String)
            Dim lines As New List(Of String) From {"Enabled=" & Settings.Enabled}
            For Each t As DailyTrigger In Triggers
                lines.Add("Daily=" & t.StartBoundary.ToString("s") & " " & t.DaysInterval)
            Next
            For Each a As ExecAction In Actions
                lines.Add("Exec=" & a.Path & ControlChars.Tab & a.Arguments & ControlChars.Tab & a.WorkingDirectory)
            Next
            IO.File.WriteAllLines(file, lines)
        End Sub

        Friend Shared Function Load(file As String) As TaskDefinition
            Dim td As New TaskDefinition
            For Each line As String In IO.File.ReadAllLines(file)
                Dim v As String = line.Substring(line.IndexOf("="c) + 1)
                If line.StartsWith("Enabled=") Then td.Settings.Enabled = Boolean.Parse(v)
                If line.StartsWith("Daily=") Then
                    Dim p As String() = v.Split(" "c)
                    td.Triggers.Add(New DailyTrigger(Short.Parse(p(1))) With {.StartBoundary = Date.Parse(p(0), Globalization.CultureInfo.InvariantCulture)})
                End If
                If line.StartsWith("Exec=") Then
                    Dim p As String() = v.Split(ControlChars.Tab)
                    td.Actions.Add(New ExecAction(p(0), p(1), p(2)))
                End If
            Next
            Return td
        End Function
    End Class

    Public Class TaskRegistrationInfo
        Public Property Description As String
    End Class

    Public Class TaskPrincipal
        Public Property LogonType As TaskLogonType
        Public Property RunLevel As TaskRunLevel
    End Class

    Public Class TaskSettings
        Public Property Enabled As Boolean = True
        Public Property RunOnlyIfIdle As Boolean
        Public Property DisallowStartIfOnBatteries As Boolean
        Public Property RunOnlyIfNetworkAvailable As Boolean
        Public ReadOnly Property IdleSettings As New IdleSettings
    End Class

    Public Class IdleSettings
        Public Property IdleDuration As TimeSpan
        Public Property WaitTimeout As TimeSpan
        Public Property StopOnIdleEnd As Boolean
        Public Property RestartOnIdle As Boolean
    End Class

    Public Class DailyTrigger
        Public Property StartBoundary As Date
        Public Property DaysInterval As Short

        Public Sub New(Optional daysInterval As Short = 1)
            Me.DaysInterval = daysInterval
        End Sub
    End Class

    Public Class ExecAction
        Public Property Path As String
        Public Property Arguments As String
        Public Property WorkingDirectory As String

        Public Sub New(path As String, Optional arguments As String = Nothing, Optional workingDirectory As String = Nothing)
            Me.Path = path
            Me.Arguments = arguments
            Me.WorkingDirectory = workingDirectory
        End Sub
    End Class
End Namespace
