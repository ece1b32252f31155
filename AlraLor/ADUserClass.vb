' Holds one directory user's identity and contact details as a serializable record: security
' identifier, account name, first and last name, email address and the names of the groups the
' user belongs to. Every property is a plain get and set over its backing field, with no checks.
Imports System
Imports System.Collections.Generic

<Serializable()> _
Public Class ADUserClass

#Region "Properties"
    Private strSID As String
    Public Property SID() As String
        Get
            Return strSID
        End Get
        Set(ByVal value As String)
            strSID = value
        End Set
    End Property

    Private strUserName As String
    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal value As String)
            strUserName = value
        End Set
    End Property

    Private strFirstName As String
    Public Property FirstName() As String
        Get
            Return strFirstName
        End Get
        Set(ByVal value As String)
            strFirstName = value
        End Set
    End Property

    Private strLastName As String
    Public Property LastName() As String
        Get
            Return strLastName
        End Get
        Set(ByVal value As String)
            strLastName = value
        End Set
    End Property

    Private strEmail As String
    Public Property Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal value As String)
            strEmail = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, not as an empty list, so callers must assign a list before adding group
    ''' names, or test for Nothing before reading it.
    ''' </summary>
    Private lstGroups As List(Of String)
    Public Property Groups() As List(Of String)
        Get
            Return lstGroups
        End Get
        Set(ByVal value As List(Of String))
            lstGroups = value
        End Set
    End Property
#End Region

End Class
