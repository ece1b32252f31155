''' <summary>
''' Empty serializable message type that carries no data, only its type.
''' </summary>
<Serializable()> Public Class TestMessageClass

End Class
