''' <summary>
''' Serializable outcome of a connection test: a success flag, False by default, and an error
''' message that stays Nothing unless something sets it.
''' </summary>
<Serializable()> Public Class TestConnectionResultClass

#Region "Variables - Public"
    Private bolSuccess As Boolean
    Private strErrorMessage As String
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal value As Boolean)
            bolSuccess = value
        End Set
    End Property
    Public Property ErrorMessage() As String
        Get
            Return strErrorMessage
        End Get
        Set(ByVal value As String)
            strErrorMessage = value
        End Set
    End Property
#End Region 'Properties - Public

End Class
