''' <summary>
''' Adds a GroupName field to the directory fields inherited from ADInfoClass.
''' </summary>
<Serializable()> _
Public Class ADGroupClass
    Inherits ADInfoClass

    Public GroupName As String
End Class
