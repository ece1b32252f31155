' Serializable class with no members; an instance carries nothing but its type.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditGetStatsClass

End Class
