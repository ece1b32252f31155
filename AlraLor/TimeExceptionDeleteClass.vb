''' <summary>
''' Carries an item identifier, a CollectionId and a Deleted flag as one serializable record.
''' </summary>
<Serializable()> _
Public Class TimeExceptionDeleteClass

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
    Private _collectionId As String
    Public Property CollectionId() As String
        Get
            Return _collectionId
        End Get
        Set(ByVal Value As String)
            _collectionId = Value
        End Set
    End Property
    Private _deleted As Boolean
    ''' <summary>
    ''' Starts False, so a freshly created record does not mark anything as deleted until a caller
    ''' sets it.
    ''' </summary>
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
