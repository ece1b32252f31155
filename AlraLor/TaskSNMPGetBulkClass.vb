''' <summary>
''' Adds the two GetBulk counts, each defaulting to 1, to the shared task settings. Clone is a
''' shallow MemberwiseClone, so the copy gets its own counts and scalar settings but shares the
''' VariableBindings list and passphrase arrays, and adding a binding to one shows in both.
''' </summary>
<Serializable()> Public Class TaskSNMPGetBulkClass
    Inherits TaskSNMPCommonClass
    Implements ICloneable

    Private _nonRepeaters As Integer = 1

    Public Property NonRepeaters() As Integer
        Get
            Return Me._nonRepeaters
        End Get

        Set(ByVal value As Integer)
            Me._nonRepeaters = value
        End Set
    End Property


    Private _maxRepetitions As Integer = 1

    Public Property MaxRepetitions() As Integer
        Get
            Return Me._maxRepetitions
        End Get

        Set(ByVal value As Integer)
            Me._maxRepetitions = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskSNMPGetBulkClass
        Return CType(Me.Clone, TaskSNMPGetBulkClass)
    End Function

End Class
