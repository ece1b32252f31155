''' <summary>
''' Wraps one UserVariableClass that is created new with each instance. Clone is shallow, so the
''' copy and the original share that same object, and changes made through either show in both
''' unless UserVariable is reassigned.
''' </summary>
<Serializable()> _
Public Class TaskVariableSetClass
    Implements ICloneable

    Private _UserVariable As UserVariableClass = New UserVariableClass()

    Public Property UserVariable() As UserVariableClass
        Get
            Return _UserVariable
        End Get
        Set(ByVal Value As UserVariableClass)
            _UserVariable = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
