''' <summary>
''' Carries an identifier and a Deleted flag, which stays False until set, as a serializable pair.
''' </summary>
<Serializable()> _
Public Class TimeExceptionCollectionDeleteClass

#Region "Properties"
    Private _id As String
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property
    Private _deleted As Boolean
    Public Property Deleted() As Boolean
        Get
            Return _deleted
        End Get
        Set(ByVal Value As Boolean)
            _deleted = Value
        End Set
    End Property
#End Region

End Class
