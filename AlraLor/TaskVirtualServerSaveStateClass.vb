' Names a virtual machine and whether to wait for completion, on top of the shared host settings;
' Clone copies memberwise.
Imports System.Xml.Serialization
Public Class TaskVirtualServerSaveStateClass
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
    ''' True by default; the machine name starts as an empty string rather than Nothing.
    ''' </summary>
    Private bolWaitForCompletion As Boolean = True
    Property WaitForCompletion() As Boolean
        Get
            Return bolWaitForCompletion
        End Get
        Set(value As Boolean)
            bolWaitForCompletion = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerSaveStateClass
        Return CType(Me.Clone(), TaskVirtualServerSaveStateClass)
    End Function
End Class
