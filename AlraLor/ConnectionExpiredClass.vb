''' <summary>
''' Carries only the id of a connection as a string, Nothing until set.
''' </summary>
Public Class ConnectionExpiredClass

#Region "Variables - Public"
    Private strConnectionId As String
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(ByVal value As String)
            strConnectionId = value
        End Set
    End Property
#End Region 'Properties - Public

End Class
