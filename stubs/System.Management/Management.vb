' Stand-in for WMI (System.Management) on machines without it, with only the classes that the
' programs ask for: Win32_Service instances are the lines of the service table (ServiceTable.vb),
' whose start mode ChangeStartMode and Change write back, and
' Win32_NetworkAdapterConfiguration lists this machine's network adapters. As the real ones,
' ManagementBaseObject is a Component, the collection is IEnumerable and IDisposable and its
' enumerator IEnumerator and IDisposable: a For Each over a ManagementObjectCollection, compiled
' against the real assembly, ends with IDisposable.Dispose on its enumerator, with no cast.
Imports System.Collections
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Enum ImpersonationLevel
        [Default] = 0
        Anonymous = 1
        Identify = 2
        Impersonate = 3
        [Delegate] = 4
    End Enum

    Public Class ConnectionOptions
        Public Property Impersonation As ImpersonationLevel
    End Class

    Public Class InvokeMethodOptions
    End Class

    Public Class ManagementScope
        Private _path As String

        ''' <summary>
        ''' The options are ignored in this stub, unlike WMI, which connects with their
        ''' impersonation level and credentials.
        ''' </summary>
        Public Sub New(ByVal path As String, ByVal options As ConnectionOptions)
            _path = path
        End Sub

        ''' <summary>
        ''' Only the namespace root\cimv2 is served.
        ''' </summary>
        Public Sub Connect()
            If Not String.Equals(_path.Replace("/", "\").TrimStart("\"c), "root\cimv2", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Invalid namespace " & _path)
            End If
        End Sub
    End Class

    Public Class ManagementPath
        Friend ReadOnly Text As String

        Public Sub New(ByVal path As String)
            Text = path
        End Sub
    End Class

    Public Class ManagementBaseObject
        Inherits Component

        Protected ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Overridable Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                Properties.TryGetValue(propertyName, value)
                Return value
            End Get
            Set(ByVal value As Object)
                Properties(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Private ReadOnly _serviceName As String

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' Takes an instance path of the form Win32_Service.Name='X'.
        ''' </summary>
        Public Sub New(ByVal path As String)
            Dim key As Match = Regex.Match(path, "^\s*Win32_Service\.Name\s*=\s*['""](.*)['""]\s*$", RegexOptions.IgnoreCase)
            If Not key.Success Then Throw New ArgumentException("Invalid object path " & path)
            _serviceName = key.Groups(1).Value
        End Sub

        Public Sub New(ByVal path As ManagementPath)
            Me.New(path.Text)
        End Sub

        Default Public Overrides Property Item(ByVal propertyName As String) As Object
            Get
                If _serviceName Is Nothing Then Return MyBase.Item(propertyName)
                Dim service As String() = ServiceTable.Find(_serviceName)
                ' A service that is not in the table throws InvalidOperationException in this
                ' stub, where WMI throws ManagementException.
                If service Is Nothing Then Throw New InvalidOperationException("Not found")
                Select Case propertyName.ToLowerInvariant()
                    Case "name"
                        Return service(0)
                    Case "pathname"
                        Return service(1)
                    Case "startmode"
                        Return service(2)
                    Case "description"
                        Return service(3)
                    Case "state"
                        Return If(ServiceTable.RunningPid(service(0)) <> 0, "Running", "Stopped")
                End Select
                ' A property name that is not handled above gives Nothing in this stub, where WMI
                ' throws a ManagementException for an unknown property.
                Return Nothing
            End Get
            Set(ByVal value As Object)
                MyBase.Item(propertyName) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns an empty object whatever the method name in this stub, unlike WMI, which returns
        ''' the method's declared in-parameters and rejects an unknown method.
        ''' </summary>
        Public Function GetMethodParameters(ByVal methodName As String) As ManagementBaseObject
            Return New ManagementBaseObject()
        End Function

        ''' <summary>
        ''' ChangeStartMode takes the new mode as its one argument; the method's return value, 0 for
        ''' success, is returned.
        ''' </summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal args As Object()) As Object
            Dim inParams As New ManagementBaseObject()
            If String.Equals(methodName, "ChangeStartMode", StringComparison.OrdinalIgnoreCase) Then
                inParams("StartMode") = args(0)
            End If
            Return InvokeMethod(methodName, inParams, Nothing)("ReturnValue")
        End Function

        ''' <summary>
        ''' Change and ChangeStartMode write the StartMode parameter, when given, into the table.
        ''' WMI names the automatic mode Automatic here and Auto when it is read.
        ''' </summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As InvokeMethodOptions) As ManagementBaseObject
            If Not (String.Equals(methodName, "Change", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(methodName, "ChangeStartMode", StringComparison.OrdinalIgnoreCase)) Then
                Throw New InvalidOperationException("Method not found: " & methodName)
            End If
            If ServiceTable.Find(_serviceName) Is Nothing Then Throw New InvalidOperationException("Not found")
            Dim mode As Object = inParameters("StartMode")
            If mode IsNot Nothing Then
                ServiceTable.SetStartMode(_serviceName, If(String.Equals(mode.ToString, "Automatic", StringComparison.OrdinalIgnoreCase), "Auto", mode.ToString))
            End If
            Dim result As New ManagementBaseObject()
            ' Reports success whatever StartMode was written, where Win32_Service returns a
            ' nonzero code for a mode it rejects; the options argument is ignored.
            result("ReturnValue") = 0UI
            Return result
        End Function
    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Private ReadOnly _className As String

        Public Sub New(ByVal path As String)
            _className = path
        End Sub

        ''' <summary>
        ''' Win32_NetworkAdapterConfiguration: one instance a network adapter of this machine but
        ''' the loopback, with IPEnabled and MacAddress (six bytes, colon-separated).
        ''' </summary>
        Public Function GetInstances() As ManagementObjectCollection
            ' Only this one class can be listed in this stub, unlike WMI, which lists the
            ' instances of any class in the namespace.
            If Not String.Equals(_className, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Invalid class " & _className)
            End If
            Dim adapters As New List(Of ManagementBaseObject)
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    Dim adapter As New ManagementObject()
                    Dim mac As Byte() = nic.GetPhysicalAddress().GetAddressBytes()
                    adapter("Description") = nic.Description
                    adapter("IPEnabled") = nic.OperationalStatus = OperationalStatus.Up AndAlso nic.GetIPProperties().UnicastAddresses.Count > 0
                    adapter("MacAddress") = If(mac.Length = 0, Nothing, BitConverter.ToString(mac).Replace("-", ":"))
                    adapters.Add(adapter)
                End If
            Next
            Return New ManagementObjectCollection(adapters)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly _items As List(Of ManagementBaseObject)

        Friend Sub New(ByVal items As List(Of ManagementBaseObject))
            _items = items
        End Sub

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(_items)
        End Function

        Private Function GetObjectEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Class ManagementObjectEnumerator
            Implements IEnumerator, IDisposable

            Private ReadOnly _items As List(Of ManagementBaseObject)
            Private _index As Integer = -1

            Friend Sub New(ByVal items As List(Of ManagementBaseObject))
                _items = items
            End Sub

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                _index += 1
                Return _index < _items.Count
            End Function

            Public ReadOnly Property Current() As ManagementBaseObject
                Get
                    Return _items(_index)
                End Get
            End Property

            Private ReadOnly Property CurrentObject() As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Sub Reset() Implements IEnumerator.Reset
                _index = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

End Namespace
