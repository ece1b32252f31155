''' <summary>
''' Serializable snapshot of a window's location, normal size and integer state; Clone copies the
''' three members memberwise.
''' </summary>
<Serializable()> _
Public Class WindowState
    Implements System.ICloneable

    Public Property Location As Point
    Public Property NormalSize As Size
    Public Property State As Integer

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class
