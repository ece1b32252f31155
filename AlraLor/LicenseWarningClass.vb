''' <summary>
''' Sent to a client when the license is about to expire. 
''' </summary>
<Serializable()> Public Class LicenseWarningClass
   ''' <summary>
   ''' The trial end time. This is the exact time the trial will end.
   ''' </summary>
   Public Property TrialEndTime As DateTime
End Class
