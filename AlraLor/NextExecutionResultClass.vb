''' <summary>
''' Holds three results together: a next run time and counts of active event triggers and active
''' time triggers. These are plain get/set pairs with no checks. Unset, NextRun is DateTime.MinValue
''' and both counts are 0.
''' </summary>
Public Class NextExecutionResultClass
    Property NextRun() As DateTime
        Get
            Return dteNextRun
        End Get
        Set(ByVal value As DateTime)
            dteNextRun = value
        End Set
    End Property
    Private dteNextRun As DateTime
    Property ActiveEventTriggers() As Integer
        Get
            Return intActiveEventTriggers
        End Get
        Set(ByVal value As Integer)
            intActiveEventTriggers = value
        End Set
    End Property
    Private intActiveEventTriggers As Integer
    Property ActiveTimeTriggers() As Integer
        Get
            Return intActiveTimeTriggers
        End Get
        Set(ByVal value As Integer)
            intActiveTimeTriggers = value
        End Set
    End Property
    Private intActiveTimeTriggers As Integer
End Class
