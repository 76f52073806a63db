' Stand-in for the Windows service manager's ServiceController, which Mono does not implement on
' Linux. There is no service manager here: this class only keeps the status that one would report
' through the calls the program makes (a service starts out stopped).
Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
        Paused = 7
    End Enum

    Public Class ServiceController
        Public Property ServiceName As String = ""
        Public Property MachineName As String = "."
        Public ReadOnly Property Status As ServiceControllerStatus = ServiceControllerStatus.Stopped

        Public Sub Start(args As String())
            If _Status <> ServiceControllerStatus.Stopped Then Throw New InvalidOperationException("Service " & ServiceName & " is already running.")
            _Status = ServiceControllerStatus.Running
        End Sub

        Public Sub [Stop]()
            If _Status = ServiceControllerStatus.Stopped Then Throw New InvalidOperationException("Service " & ServiceName & " is not started.")
            _Status = ServiceControllerStatus.Stopped
        End Sub

        Public Sub Pause()
            If _Status <> ServiceControllerStatus.Running Then Throw New InvalidOperationException("Service " & ServiceName & " is not running.")
            _Status = ServiceControllerStatus.Paused
        End Sub

        Public Sub [Continue]()
            If _Status <> ServiceControllerStatus.Paused Then Throw New InvalidOperationException("Service " & ServiceName & " is not paused.")
            _Status = ServiceControllerStatus.Running
        End Sub

        ' Every change above is immediate, so the wanted status is there already or never comes.
        Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus)
            If _Status <> desiredStatus Then Throw New System.TimeoutException("Service " & ServiceName & " did not reach " & desiredStatus.ToString() & ".")
        End Sub

        Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus, timeout As TimeSpan)
            WaitForStatus(desiredStatus)
        End Sub
    End Class

End Namespace
