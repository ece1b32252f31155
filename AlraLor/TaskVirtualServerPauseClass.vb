' Names a virtual machine, empty by default, on top of the shared host settings. Clone copies
' memberwise, which is independent because every field is a string or an enum.
Imports System.Xml.Serialization
Public Class TaskVirtualServerPauseClass
    Inherits TaskVirtualServerSharedClass
    Implements ICloneable
    Private strVirtualMachineName As String = String.Empty
    Property VirtualMachineName() As String
        Get
            Return strVirtualMachineName
        End Get
        Set(value As String)
            strVirtualMachineName = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerPauseClass
        Return CType(Me.Clone(), TaskVirtualServerPauseClass)
    End Function
End Class
