' Request object naming a job whose variables are wanted, together with a connection id and a
' Forwarded flag. It holds data only and checks nothing.
Imports System

Namespace Communication
Public Class JobVariablesGet

    Private bolForwarded As Boolean
    Property Forwarded() As Boolean
        Get
            Return Me.bolForwarded
        End Get
        Set(ByVal value As Boolean)
            Me.bolForwarded = value
        End Set
    End Property

    Private strConnectionId As String
    Property ConnectionId() As String
        Get
            Return Me.strConnectionId
        End Get
        Set(ByVal value As String)
            Me.strConnectionId = value
        End Set
    End Property

    Sub New()

    End Sub

    ''' <summary>
    ''' JobId starts as an empty string while ConnectionId starts as Nothing, so the two need
    ''' different emptiness checks.
    ''' </summary>
    Private strJobId As String = String.Empty
    Property JobId() As String
        Get
            Return Me.strJobId
        End Get
        Set(ByVal value As String)
            Me.strJobId = value
        End Set
    End Property
End Class
End Namespace
