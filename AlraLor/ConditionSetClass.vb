''' <summary>
''' A set of conditions, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class ConditionSetClass
End Class
