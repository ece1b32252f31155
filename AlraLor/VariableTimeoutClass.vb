''' <summary>
''' Serializable timeout made of hours, minutes and seconds, kept as strings that each default to
''' "0", so values are stored as entered and not parsed or range-checked here. Clone is a shallow
''' copy, which is enough because strings are immutable; FlowClass.Clone depends on it to give each
''' flow copy its own timeout.
''' </summary>
<Serializable()> Public Class VariableTimeoutClass
    Implements ICloneable

#Region "Variables - Public"
    Private strHours As String = "0"
    Private strMinutes As String = "0"
    Private strSeconds As String = "0"
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Hours() As String
        Get
            Return strHours
        End Get
        Set(ByVal value As String)
            strHours = value
        End Set
    End Property

    Public Property Minutes() As String
        Get
            Return strMinutes
        End Get
        Set(ByVal value As String)
            strMinutes = value
        End Set
    End Property

    Public Property Seconds() As String
        Get
            Return strSeconds
        End Get
        Set(ByVal value As String)
            strSeconds = value
        End Set
    End Property
#End Region 'Properties - Public


#Region "ICloneable Members"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone, so callers avoid the cast.
    ''' </summary>
    Public Function CloneType() As VariableTimeoutClass
        Return DirectCast(Me.Clone, VariableTimeoutClass)
    End Function
#End Region 'ICloneable Members

End Class
