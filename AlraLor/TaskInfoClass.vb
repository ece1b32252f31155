''' <summary>
''' A plain holder for a task's description and help link text; it is neither marked Serializable
''' nor cloneable, and both values start as Nothing.
''' </summary>
Public Class TaskInfoClass

    Private strDescription As String
    Private strHelpLink As String

    Public Property Description As String
        Get
            Return strDescription
        End Get
        Set(value As String)
            strDescription = value
        End Set
    End Property

    Public Property HelpLink As String
        Get
            Return strHelpLink
        End Get
        Set(value As String)
            strHelpLink = value
        End Set
    End Property

End Class
