''' <summary>
''' Has no fields; CloneType calls Clone and casts its MemberwiseClone result back to
''' TimeChangedEventClass.
''' </summary>
<Serializable()> _
Public Class TimeChangedEventClass
    Implements ICloneable

    Public Function CloneType() As TimeChangedEventClass
        Return CType(Me.Clone(), TimeChangedEventClass)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
