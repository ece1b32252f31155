' Serializable holder for a row count and a minimum and a maximum date.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditGetStatsResultClass

    ''' <summary>
    ''' Both dates default to DateTime.MinValue and Rows to 0, so an unfilled result looks the same
    ''' as a filled one that holds those values.
    ''' </summary>
    Private dteMaxDate As DateTime
    Public Property MaxDate() As DateTime
        Get
            Return Me.dteMaxDate
        End Get
        Set(ByVal value As DateTime)
            Me.dteMaxDate = value
        End Set
    End Property

    Private dteMinDate As DateTime
    Public Property MinDate() As DateTime
        Get
            Return Me.dteMinDate
        End Get
        Set(ByVal value As DateTime)
            Me.dteMinDate = value
        End Set
    End Property

    Private intRows As Integer
    Public Property Rows() As Integer
        Get
            Return Me.intRows
        End Get
        Set(ByVal value As Integer)
            Me.intRows = value
        End Set
    End Property

End Class
