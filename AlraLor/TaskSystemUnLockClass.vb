''' <summary>
''' Stores an unlock task: a credential, empty by default, and a LockAfter flag that starts False.
''' Clone copies both with MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskSystemUnLockClass
    Implements ICloneable

    Private _Credential As String = ""
    Private _LockAfter As Boolean

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Property LockAfter() As Boolean
        Get
            Return _LockAfter
        End Get
        Set(ByVal Value As Boolean)
            _LockAfter = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
