''' <summary>
''' Pairs a job id with one job variable and a flag for translating it to a constant. Clone first
''' copies every field shallowly, then swaps in JobVariable.CloneType, so the copy does not share
''' the variable object.
''' </summary>
Public Class TaskJobVariableSetClass
    Implements ICloneable

    Private strJobId As String = String.Empty
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new JobVariableClass so Clone can call CloneType on it; if a caller sets it to
    ''' Nothing, Clone throws.
    ''' </summary>
    Private typJobVariable As New JobVariableClass
    Property JobVariable() As JobVariableClass
        Get
            Return typJobVariable
        End Get
        Set(value As JobVariableClass)
            typJobVariable = value
        End Set
    End Property

    Private bolTranslateToConstant As Boolean
    Property TranslateToConstant() As Boolean
        Get
            Return bolTranslateToConstant
        End Get
        Set(value As Boolean)
            bolTranslateToConstant = value
        End Set
    End Property


    Function Clone() As Object Implements System.ICloneable.Clone
        Dim objClone As TaskJobVariableSetClass = CType(Me.MemberwiseClone(), TaskJobVariableSetClass)
        objClone.JobVariable = JobVariable.CloneType

        Return objClone
    End Function

    Function CloneType() As TaskJobVariableSetClass
        Return CType(Me.Clone(), TaskJobVariableSetClass)
    End Function
End Class
