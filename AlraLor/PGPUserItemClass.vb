''' <summary>
''' A PGP recipient or signer of a PGP task.
''' </summary>
<Serializable()> _
Public Class PGPUserItemClass
    Implements ICloneable

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
