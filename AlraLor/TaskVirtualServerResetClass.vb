' Names a virtual machine and whether to start it when it is off, on top of the shared host
' settings; Clone copies memberwise.
Imports System.Xml.Serialization
Public Class TaskVirtualServerResetClass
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

    ''' <summary>
    ''' Defaults to True, so a new instance asks for the start unless a caller clears it.
    ''' </summary>
    Private bolStartIfTurnedOff As Boolean = True
    Property StartIfTurnedOff() As Boolean
        Get
            Return bolStartIfTurnedOff
        End Get
        Set(value As Boolean)
            bolStartIfTurnedOff = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerResetClass
        Return CType(Me.Clone(), TaskVirtualServerResetClass)
    End Function
End Class
