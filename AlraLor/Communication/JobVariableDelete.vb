' Serializable request holding the id of a job and the key of one of its variables. Both are plain
' strings that start as Nothing, and the class does no checking of either.
Imports System

Namespace Communication
<Serializable()> _
Public Class JobVariableDelete
    Private strJobId As String
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    Private strJobVariableKey As String
    Property JobVariableKey() As String
        Get
            Return strJobVariableKey
        End Get
        Set(ByVal value As String)
            strJobVariableKey = value
        End Set
    End Property
End Class
End Namespace
