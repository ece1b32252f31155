''' <summary>
''' Holds a MAC address as free text, empty by default and not checked for format; Clone copies it.
''' </summary>
<Serializable()> _
Public Class TaskSystemWakeUpOnLanClass
    Implements ICloneable

    Private _MAC As String = ""

    Public Property MAC() As String
        Get
            Return _MAC
        End Get
        Set(ByVal Value As String)
            _MAC = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
