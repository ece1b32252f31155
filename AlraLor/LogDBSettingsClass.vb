''' <summary>
''' Sent to a client which wants to access or update the log database settings.
''' </summary>
<Serializable()> Public Class LogDBSettingsClass
    ''' <summary>
    ''' Defaults to True, so a newly created settings object has database logging switched on until
    ''' a sender clears it.
    ''' </summary>
    Public Property LogToDB As Boolean = True
    ''' <summary>
    ''' Date range values left unset stay at DateTime.MinValue, the DateTime default.
    ''' </summary>
    Public Property LogGeneralDateStart As DateTime
    Public Property LogGeneralDateEnd As DateTime
    ''' <summary>
    ''' General, Job and Task each carry the same retention values; by default both limits are on,
    ''' with a 2000-row cap and 14 days.
    ''' </summary>
    Public Property LogGeneralKeepMaximumRows As Boolean = True
    Public Property LogGeneralMaximumRowCount As Integer = 2000
    Public Property LogGeneralKeepForXDays As Boolean = True
    Public Property LogGeneralKeepForXDaysCount As Integer = 14
    Public Property LogJobDateStart As DateTime
    Public Property LogJobDateEnd As DateTime
    Public Property LogJobKeepMaximumRows As Boolean = True
    Public Property LogJobMaximumRowCount As Integer = 2000
    Public Property LogJobKeepForXDays As Boolean = True
    Public Property LogJobKeepForXDaysCount As Integer = 14
    Public Property LogTaskDateStart As DateTime
    Public Property LogTaskDateEnd As DateTime
    Public Property LogTaskKeepMaximumRows As Boolean = True
    Public Property LogTaskMaximumRowCount As Integer = 2000
    Public Property LogTaskKeepForXDays As Boolean = True
    Public Property LogTaskKeepForXDaysCount As Integer = 14
End Class
