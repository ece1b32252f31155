''' <summary>
''' Holds one variable name, Nothing until set, and Clone copies it with MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskVariableRemoveClass
    Implements ICloneable

    Private _Name As String

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
