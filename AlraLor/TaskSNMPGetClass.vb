''' <summary>
''' Get task settings; the shallow clone shares the VariableBindings list and passphrase arrays with
''' its source.
''' </summary>
<Serializable()> Public Class TaskSNMPGetClass
    Inherits TaskSNMPCommonClass
    Implements ICloneable

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskSNMPGetClass
        Return CType(Me.Clone, TaskSNMPGetClass)
    End Function

End Class
