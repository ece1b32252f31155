''' <summary>
''' Serializable holder for the server, user name, password and command of one task run. All four
''' fields start as Nothing, so readers must allow for that until each is set, and the class has no
''' logic of its own.
''' </summary>
<Serializable()> Public Class ProcessAS400TaskInfoClass

#Region "Variables - Public"
    'ProcessAS400Task
    Private strServer As String
    Private strUserName As String
    Private strPassWord As String
    Private strCommand As String
#End Region 'Variables - Public


#Region "Properties - Public"

#Region "ProcessAS400Task"
    Public Property Server() As String
        Get
            Return strServer
        End Get
        Set(ByVal value As String)
            strServer = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal value As String)
            strUserName = value
        End Set
    End Property

    Public Property PassWord() As String
        Get
            Return strPassWord
        End Get
        Set(ByVal value As String)
            strPassWord = value
        End Set
    End Property

    Public Property Command() As String
        Get
            Return strCommand
        End Get
        Set(ByVal value As String)
            strCommand = value
        End Set
    End Property
#End Region 'ProcessAS400Task


#End Region 'Properties - Public

End Class
