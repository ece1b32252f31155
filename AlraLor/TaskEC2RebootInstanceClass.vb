''' <summary>
''' Holds the serializable settings naming the connection and the instance to reboot. Instance
''' starts as String.Empty and Connection as Nothing. Clone is memberwise, and both fields are
''' immutable strings, so the copy stands on its own.
''' </summary>
<Serializable()> _
Public Class TaskEC2RebootInstanceClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String
    Private strInstance As String = String.Empty
#End Region

#Region "Public Properties"
    Public Property Connection As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Public Property Instance As String
        Get
            Return strInstance
        End Get
        Set(ByVal value As String)
            strInstance = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskEC2RebootInstanceClass
        Return Me.Clone
    End Function

End Class
