''' <summary>
''' Holds a connection id, a title and a CAML query, and copies itself memberwise; all three are
''' strings, so the copy is independent.
''' </summary>
Public Class TaskSharepointListFilesClass
    Implements ICloneable

    Private strConnectionId As String
    Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Private strTitle As String
    Property Title() As String
        Get
            Return strTitle
        End Get
        Set(value As String)
            strTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to a CAML view with an empty Query element, so a new instance carries no conditions
    ''' in its query text.
    ''' </summary>
    Private strCAMLQuery As String = "<View><Query></Query></View>"
    Property CAMLQuery() As String
        Get
            Return strCAMLQuery
        End Get
        Set(value As String)
            strCAMLQuery = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointListFilesClass
        Return CType(Me.Clone(), TaskSharepointListFilesClass)
    End Function
End Class
