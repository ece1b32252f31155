''' <summary>
''' Serializable result type with no data fields; Clone and CloneType just return a new, empty
''' instance of the same type.
''' </summary>
<Serializable()> _
Public Class SystemStartShutdownTriggerResultClass
    Implements ICloneable

    'No result object

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone

    End Function

    Public Function CloneType() As SystemStartShutdownTriggerResultClass
        Return CType(Me.Clone, SystemStartShutdownTriggerResultClass)
    End Function
End Class
