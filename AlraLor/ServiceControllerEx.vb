' Extends ServiceController with a service description and a startup type, read from or written to
' the WMI Win32_Service instance for this service. Each access builds its own management object
' from a path made from the service name. Both getters dispose the object when they finish. The
' setter sends the new mode through the ChangeStartMode method.
Imports System.ServiceProcess
Imports System.Management

Public Class ServiceControllerEx
    Inherits System.ServiceProcess.ServiceController

    Public ReadOnly Property Description() As String
        Get
            Dim objService As ManagementObject
            Dim objServicePath As ManagementPath
            ' The service name goes inside single quotes, so Spooler becomes
            ' Win32_Service.Name='Spooler'.
            Dim strService As String = "Win32_Service.Name='" & Me.ServiceName & "'"
            objServicePath = New ManagementPath(strService)
            objService = New ManagementObject(objServicePath)
            Try
                ' A missing or empty description is returned as "".
                If Not objService("Description") Is Nothing AndAlso objService("Description").ToString <> "" Then
                    Return objService("Description").ToString
                Else
                    Return ""
                End If
            Finally
                objService.Dispose()
            End Try
        End Get
    End Property

    Public Property StartupType() As String
        Get
            ' With no service name, WMI is not queried and "" is returned.
            If Me.ServiceName.ToString = "" Then
                Return ""
            Else
                Dim objService As ManagementObject
                Dim objServicePath As ManagementPath
                Dim strService As String = "Win32_Service.Name='" & Me.ServiceName & "'"
                objServicePath = New ManagementPath(strService)
                objService = New ManagementObject(objServicePath)
                Try
                    ' Returns the mode as WMI reports it, such as Auto, Manual or Disabled.
                    Return objService("StartMode").ToString
                Finally
                    objService.Dispose()
                End Try
            End If

        End Get
        Set(ByVal Value As String)

            ' With no service name, setting the value does nothing.
            If Me.ServiceName.ToString = "" Then
            Else

                Dim objService As ManagementObject
                Dim objServicePath As ManagementPath
                Dim strService As String = "Win32_Service.Name='" & Me.ServiceName & "'"
                objServicePath = New ManagementPath(strService)
                objService = New ManagementObject(objServicePath)

                Dim objArgs(0) As Object
                ' ChangeStartMode takes the mode name as its only argument; the short Auto name reported by StartMode is passed as Automatic.
                If String.Equals(Value, "Auto", StringComparison.OrdinalIgnoreCase) Then
                    objArgs(0) = "Automatic"
                Else
                    objArgs(0) = Value
                End If
                objService.InvokeMethod("ChangeStartMode", objArgs)

            End If

        End Set
    End Property

End Class
