Imports System.ServiceProcess

Public Class AlraLorService
    Inherits System.ServiceProcess.ServiceBase

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' The main entry point for the process
    Public Shared Sub Main()

        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ServicesToRun = New System.ServiceProcess.ServiceBase() {New AlraLorService}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)

    End Sub

    Private Sub InitializeComponent()
        ServiceName = "AlraLor"
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        If Not CheckIfRunning() Then
            Dim p As New ProcessStartInfo()
            p.UseShellExecute = False
            p.FileName = "AlraLor.exe"
            ' The integer is converted to the argument string "1".
            p.Arguments = 1
            Process.Start(p)
        End If
    End Sub

    ''' <summary>
    ''' The launched program keeps running after the service stops.
    ''' </summary>
    Protected Overrides Sub OnStop()
    End Sub

    ''' <summary>
    ''' Returns True at the first process named AlraLor; if none matches, the loop ends and the
    ''' function returns the default False.
    ''' </summary>
    Private Function CheckIfRunning() As Boolean
        Dim processName As String = "AlraLor"
        Dim C As Integer = 0

        ' Only the processes of this name: Mono reads a listed process's name when asked, and throws
        ' for one that has ended since the list was taken.
        Dim arrProcessList As Process() = System.Diagnostics.Process.GetProcessesByName(processName)
        For Each p As Process In arrProcessList

            ' ProcessName has no ".exe" extension, so it is compared with the bare name.
            If p.ProcessName = processName Then
                C += 1
            End If

            If C >= 1 Then
                Return True
            End If
        Next
    End Function

End Class
