' Stand-in for the Windows service control manager's client, System.ServiceProcess.ServiceController,
' for machines without one. Services are the lines of the service table (ServiceTable.vb) and run in
' Mono's service host: Start runs mono-service for the service's exe, Status is Running while the
' process whose pid mono-service wrote into the service's lock file is alive, and Stop sends that
' process SIGTERM, on which mono-service calls the service's OnStop.
Imports System.ComponentModel
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Inherits Component

        Private _name As String = ""
        Private _machineName As String = "."
        Private _status As Nullable(Of ServiceControllerStatus)

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.ServiceName = name
        End Sub

        Public Sub New(ByVal name As String, ByVal machineName As String)
            Me.ServiceName = name
            _machineName = machineName
        End Sub

        Public Property ServiceName() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
                _status = Nothing
            End Set
        End Property

        ''' <summary>
        ''' Read when first asked for and kept until Refresh, as the service manager's client does.
        ''' </summary>
        Public ReadOnly Property Status() As ServiceControllerStatus
            Get
                If Not _status.HasValue Then
                    If ServiceTable.Find(_name) Is Nothing Then
                        Throw NotFound()
                    End If
                    _status = If(ServiceTable.RunningPid(_name) <> 0, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
                End If
                Return _status.Value
            End Get
        End Property

        Private Function NotFound() As InvalidOperationException
            Return New InvalidOperationException("Service " & _name & " was not found on computer '" & _machineName & "'.")
        End Function

        Public Sub Refresh()
            _status = Nothing
        End Sub

        ''' <summary>
        ''' Refuses, as Windows does, a service that is not in the table or is Disabled.
        ''' </summary>
        Public Sub Start()
            Dim service As String() = ServiceTable.Find(_name)
            If service Is Nothing Then
                Throw NotFound()
            End If
            If String.Equals(service(2), "Disabled", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Cannot start service " & _name & " on computer '" & _machineName & "'.", New Win32Exception(1058))
            End If
            ' A lock file that a host ending abruptly left behind would keep mono-service from starting.
            If ServiceTable.RunningPid(_name) = 0 Then File.Delete(ServiceTable.LockFile(_name))
            Dim host As New ProcessStartInfo("mono-service")
            host.Arguments = "-l:""" & ServiceTable.LockFile(_name) & """ -d:""" & Path.GetDirectoryName(service(1)) & """ """ & service(1) & """"
            host.UseShellExecute = False
            Process.Start(host).WaitForExit()
            _status = Nothing
        End Sub

        Public Sub [Stop]()
            Dim pid As Integer = ServiceTable.RunningPid(_name)
            If pid = 0 Then
                Throw New InvalidOperationException("Cannot stop " & _name & " service on computer '" & _machineName & "'.", New Win32Exception(1062))
            End If
            ServiceTable.Terminate(pid)
            _status = Nothing
        End Sub

    End Class

End Namespace
