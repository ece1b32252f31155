' Reply carrying a list of job variables together with a success flag and an error message.
Namespace Communication
Public Class JobVariablesResult

    ''' <summary>
    ''' The list exists from construction, so an empty result has zero items rather than Nothing,
    ''' although the setter accepts Nothing.
    ''' </summary>
    Private lstJobVariables As New List(Of JobVariableClass)
    Property JobVariables() As List(Of JobVariableClass)
        Get
            Return Me.lstJobVariables
        End Get
        Set(ByVal value As List(Of JobVariableClass))
            Me.lstJobVariables = value
        End Set
    End Property

    ''' <summary>
    ''' Success is False and ErrorMessage is Nothing until a caller fills them.
    ''' </summary>
    Private bolSuccess As Boolean
    Property Success() As Boolean
        Get
            Return Me.bolSuccess
        End Get
        Set(ByVal value As Boolean)
            Me.bolSuccess = value
        End Set
    End Property

    Private strErrorMessage As String
    Property ErrorMessage() As String
        Get
            Return Me.strErrorMessage
        End Get
        Set(ByVal value As String)
            Me.strErrorMessage = value
        End Set
    End Property

End Class
End Namespace
