' Serializable record of a job identifier and whether that job is active; Active defaults to False
' and JobId to Nothing until assigned.
Imports System

<Serializable()> _
Public Class JobStateClass

#Region "Properties"
    Private strJobId As String
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    Private bolActive As Boolean
    Property Active() As Boolean
        Get
            Return bolActive
        End Get
        Set(ByVal value As Boolean)
            bolActive = value
        End Set
    End Property
#End Region

End Class
