' Watches WMI for Win32_Process instance events, either for all processes or for one process name.
' Each arriving event is wrapped in a ManagementObjectWrapper and raised as a created, deleted or
' modified event. The constructors only set the query and hook the handler, so events flow once
' the inherited Start is called.
Imports System.Management

Friend NotInheritable Class WmiEventWatcher
    Inherits ManagementEventWatcher

    Friend Event ProcessCreated As PayloadCallback
    Friend Event ProcessDeleted As PayloadCallback
    Friend Event ProcessModified As PayloadCallback
    ''' <summary>
    ''' __InstanceOperationEvent covers creation, deletion and modification, and WITHIN 1 sets a
    ''' one-second polling interval.
    ''' </summary>
    Private Shared ReadOnly LISTEN_TO_ALL_PROCESSES As String = "SELECT * FROM __InstanceOperationEvent WITHIN 1 WHERE TargetInstance ISA 'Win32_Process'"
    ''' <summary>
    ''' {0} receives the escaped process name, matched exactly against TargetInstance.Name.
    ''' </summary>
    Private Shared ReadOnly LISTEN_TO_PROCESS As String = String.Concat(LISTEN_TO_ALL_PROCESSES, " AND TargetInstance.Name = ""{0}""")

    Friend Sub New()
        InitManagementEventWatcher(String.Empty)
    End Sub
    Friend Sub New(ByVal processName As String)
        'http://www.codeproject.com/KB/WMI/wminotifications.aspx
        InitManagementEventWatcher(processName)
    End Sub

    Private Sub InitManagementEventWatcher(ByVal processName As String)
        Me.Query.QueryLanguage = "WQL"
        ' A null or empty name behaves the same as the parameterless constructor.
        If String.IsNullOrEmpty(processName) Then
            Me.Query.QueryString = LISTEN_TO_ALL_PROCESSES
        Else
            ' Backslashes are escaped first so the ones added for quotes are not doubled again,
            ' for example a"b becomes a\"b.
            Dim safeName As String = processName.Replace("\", "\\").Replace("""", "\""").Replace("'", "\'")
            Me.Query.QueryString = String.Format(LISTEN_TO_PROCESS, safeName)
        End If
        AddHandler MyBase.EventArrived, AddressOf Watcher_EventArrived
    End Sub

    Private Sub Watcher_EventArrived(ByVal sender As Object, ByVal e As EventArrivedEventArgs)
        Dim eventClassName As String = e.NewEvent.ClassPath.ClassName
        ' TryCast yields Nothing if TargetInstance is not a ManagementBaseObject, and the wrapper
        ' receives that value.
        Dim proc As ManagementObjectWrapper = New ManagementObjectWrapper(TryCast(e.NewEvent("TargetInstance"), System.Management.ManagementBaseObject))
        ' Any other event class name raises nothing.
        Select Case eventClassName
            Case "__InstanceCreationEvent"
                RaiseEvent ProcessCreated(proc)
            Case "__InstanceDeletionEvent"
                RaiseEvent ProcessDeleted(proc)
            Case "__InstanceModificationEvent"
                RaiseEvent ProcessModified(proc)
        End Select
    End Sub

End Class
