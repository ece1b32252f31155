''' <summary>
''' Serializable holder for a name with an old and a new text value, each a string that starts as
''' Nothing. It does no comparison of the two values itself.
''' </summary>
<System.Serializable()> _
Public Class ObjectDiffClass

    Private strName As String
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Private strOldObject As String
    Public Property OldObject() As String
        Get
            Return strOldObject
        End Get
        Set(ByVal value As String)
            strOldObject = value
        End Set
    End Property

    Private strNewObject As String
    Public Property NewObject() As String
        Get
            Return strNewObject
        End Get
        Set(ByVal value As String)
            strNewObject = value
        End Set
    End Property

End Class
