''' <summary>
''' Serializable record of an Id and a flag saying whether it has been deleted; Deleted defaults to
''' False and Id to Nothing.
''' </summary>
<Serializable()> _
Public Class SecUserGroupDeleteClass

#Region "Properties"
    Private strId As String
    Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    Private bolDeleted As Boolean
    Property Deleted() As Boolean
        Get
            Return bolDeleted
        End Get
        Set(ByVal value As Boolean)
            bolDeleted = value
        End Set
    End Property
#End Region

End Class
