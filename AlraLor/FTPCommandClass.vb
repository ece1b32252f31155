''' <summary>
''' One command of an FTP task; the task runs its commands by Order.
''' </summary>
<Serializable()> _
Public Class FTPCommandClass
    Implements ICloneable

    Private intOrder As Integer

    Public Property Order() As Integer
        Get
            Return intOrder
        End Get
        Set(ByVal value As Integer)
            intOrder = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
