' Stand-in for the few System.Management (WMI) members that CalibrationForm's USB watcher uses,
' built in place of System.Management where WMI does not exist (Mono on Linux). The watcher looks
' at the Linux USB device list (/sys/bus/usb/devices, or the folder named by PWIN02_USB_DEVICES)
' every WithinInterval and raises __InstanceCreationEvent for an entry that appears,
' __InstanceDeletionEvent for one that goes and __InstanceModificationEvent for one that changes.
' Unlike WMI, it raises them on the thread that called Start when that thread has a message loop:
' under Mono a message box shown on another thread gets no input, so it could not be closed.

Namespace System.Management

    Public Class ConnectionOptions
        Public Property EnablePrivileges As Boolean
    End Class

    Public Class ManagementScope
        Public ReadOnly Property Path As String
        Public ReadOnly Property Options As New ConnectionOptions

        Public Sub New(path As String)
            Me.Path = path
        End Sub
    End Class

    Public Class WqlEventQuery
        Public Property EventClassName As String
        Public Property WithinInterval As TimeSpan
        Public Property Condition As String
    End Class

    Public Class ManagementPath
        Public ReadOnly Property ClassName As String

        Public Sub New(className As String)
            Me.ClassName = className
        End Sub
    End Class

    Public Class ManagementBaseObject
        Public ReadOnly Property ClassPath As ManagementPath

        Public Sub New(className As String)
            ClassPath = New ManagementPath(className)
        End Sub
    End Class

    Public Class EventArrivedEventArgs
        Inherits EventArgs
        Public ReadOnly Property NewEvent As ManagementBaseObject

        Public Sub New(className As String)
            NewEvent = New ManagementBaseObject(className)
        End Sub
    End Class

    Public Delegate Sub EventArrivedEventHandler(sender As Object, e As EventArrivedEventArgs)

    Public Class ManagementEventWatcher
        Public Event EventArrived As EventArrivedEventHandler

        Private ReadOnly _query As WqlEventQuery
        Private _timer As Timer
        Private _seen As Dictionary(Of String, DateTime)
        Private _context As SynchronizationContext

        Public Sub New(scope As ManagementScope, query As WqlEventQuery)
            _query = query
        End Sub

        Private Shared Function Folder() As String
            Dim named = Environment.GetEnvironmentVariable("PWIN02_USB_DEVICES")
            Return If(String.IsNullOrEmpty(named), "/sys/bus/usb/devices", named)
        End Function

        Private Shared Function Snapshot() As Dictionary(Of String, DateTime)
            Dim entries As New Dictionary(Of String, DateTime)
            If Directory.Exists(Folder()) Then
                For Each entry In Directory.GetFileSystemEntries(Folder())
                    entries(entry) = File.GetLastWriteTimeUtc(entry)
                Next
            End If
            Return entries
        End Function

        Public Sub Start()
            _seen = Snapshot()
            _context = SynchronizationContext.Current
            Dim period = If(_query.WithinInterval > TimeSpan.Zero, _query.WithinInterval, TimeSpan.FromSeconds(1))
            _timer = New Timer(AddressOf Look, Nothing, period, period)
        End Sub

        Public Sub [Stop]()
            If _timer IsNot Nothing Then _timer.Dispose()
            _timer = Nothing
        End Sub

        Private Sub Look(state As Object)
            Dim now = Snapshot()
            For Each entry In now
                If Not _seen.ContainsKey(entry.Key) Then
                    Raise("__InstanceCreationEvent")
                ElseIf _seen(entry.Key) <> entry.Value Then
                    Raise("__InstanceModificationEvent")
                End If
            Next
            For Each entry In _seen.Keys
                If Not now.ContainsKey(entry) Then Raise("__InstanceDeletionEvent")
            Next
            _seen = now
        End Sub

        Private Sub Raise(className As String)
            Dim arrived As SendOrPostCallback = Sub(state) RaiseEvent EventArrived(Me, New EventArrivedEventArgs(className))
            If _context Is Nothing Then arrived(Nothing) Else _context.Post(arrived, Nothing)
        End Sub
    End Class

End Namespace
