''' <summary>
''' The license state a server scan reports.
''' </summary>
<Serializable()> _
Public Class LicenseClass
    Public Enum LicStatus
        Unlicensed
    End Enum
End Class
