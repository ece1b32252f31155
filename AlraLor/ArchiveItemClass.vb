''' <summary>
''' One entry of an archive task.
''' </summary>
<Serializable()> _
Public Class ArchiveItemClass
    Implements ICloneable

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
