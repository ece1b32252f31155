''' <summary>
''' Wraps a single TaskProcessClass result, which is Nothing until a responder assigns it.
''' </summary>
<Serializable()> _
Public Class TaskProcessResponseClass

#Region "Variables"
    Private typTaskProcess As TaskProcessClass
#End Region

#Region "Properties"
    Public Property TaskProcess As TaskProcessClass
        Get
            Return typTaskProcess
        End Get
        Set(value As TaskProcessClass)
            typTaskProcess = value
        End Set
    End Property
#End Region

End Class
