''' <summary>
''' Holds a job's name and owner as two plain strings, both Nothing until they are assigned; the
''' class stores them and does nothing else.
''' </summary>
Public Class SQLJobClass
    Private strName As String
    Private strOwner As String

    Property Name As String
        Get
            Return strName
        End Get
        Set(value As String)
            strName = value
        End Set
    End Property

    Property Owner As String
        Get
            Return strOwner
        End Get
        Set(value As String)
            strOwner = value
        End Set
    End Property
End Class
