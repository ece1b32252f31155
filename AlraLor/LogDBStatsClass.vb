''' <summary>
''' Gets the log database statistics.
''' </summary>
<Serializable()> Public Class LogDBStatsClass
    ''' <summary>
    ''' Holds the database location and size and, for each of the General, Job and Task tables, a
    ''' row count with its earliest and latest dates.
    ''' </summary>
    Public Property DBLocation As String
    Public Property DBSize As Integer
    Public Property LogGeneralRowCount As Integer
    Public Property LogGeneralMinDate As DateTime
    Public Property LogGeneralMaxDate As DateTime
    Public Property LogJobRowCount As Integer
    Public Property LogJobMinDate As DateTime
    Public Property LogJobMaxDate As DateTime
    Public Property LogTaskRowCount As Integer
    Public Property LogTaskMinDate As DateTime
    Public Property LogTaskMaxDate As DateTime
End Class
