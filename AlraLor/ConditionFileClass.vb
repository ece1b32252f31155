''' <summary>
''' How a file condition checks a file.
''' </summary>
<Serializable()> _
Public Class ConditionFileClass
    Public Enum FileConditionCheckT
        NotCheck
    End Enum
End Class
