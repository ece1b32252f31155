''' <summary>
''' How a value is compared with the value a condition expects, and how two tests are joined.
''' </summary>
<Serializable()> _
Public Class ConditionClass
    Public Enum ConditionCheckT
        NotCheck
        Equal
        Smaller
    End Enum

    Public Enum ConditionOperatorT
        [AND]
    End Enum
End Class
