' Reply to an entity request: Success and ErrorString report the outcome, and Entities carries the
' returned items as key/value pairs.
Namespace Messages
Public Class DynamicsCRMGetEntitiesResultClass
    Private bolSuccess As Boolean
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal value As Boolean)
            bolSuccess = value
        End Set
    End Property
    Private strErrorString As String
    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(ByVal value As String)
            strErrorString = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so callers can add to it or loop over it
    ''' without a null check.
    ''' </summary>
    Private lstEntities As List(Of StringKeyValuePair) = New List(Of StringKeyValuePair)
    Public Property Entities() As List(Of StringKeyValuePair)
        Get
            Return lstEntities
        End Get
        Set(ByVal value As List(Of StringKeyValuePair))
            lstEntities = value
        End Set
    End Property
End Class
End Namespace
