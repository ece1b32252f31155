''' <summary>
''' A serializable type with no members, so instances carry no data.
''' </summary>
<Serializable()> _
Public Class EmailSettingClass

End Class
