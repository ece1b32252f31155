' Adds a job id, starting empty rather than Nothing, to the key and byte value inherited from
' JobVariableClass.
Imports System

Namespace Communication
Public Class JobVariableUpdate
    Inherits JobVariableClass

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
