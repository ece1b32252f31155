''' <summary>
''' Holds only a credential string, empty by default, for a lock task, and Clone copies it with
''' MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskSystemLockClass
    Implements ICloneable

    Private _Credential As String = ""

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
