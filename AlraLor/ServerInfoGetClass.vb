''' <summary>
''' Request message for server information, carrying only a Refresh flag.
''' </summary>
<Serializable()> Public Class ServerInfoGetClass
   Public Property Refresh As Boolean
End Class
