' Names a virtual machine, empty by default, on top of the shared host settings, and copies itself
' memberwise; every field is a string or an enum, so the copy is independent.
Imports System.Xml.Serialization
Public Class TaskVirtualServerTurnOffClass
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

    Function CloneType() As TaskVirtualServerTurnOffClass
        Return CType(Me.Clone(), TaskVirtualServerTurnOffClass)
    End Function
End Class
