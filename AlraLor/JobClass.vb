''' <summary>
''' A job of the server, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class JobClass
    Private strId As String = System.Guid.NewGuid().ToString()

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    ''' <summary>
    ''' A new list with the same ids, so adding to or removing from the copy leaves the original
    ''' alone.
    ''' </summary>
    Public Shared Function CloneList(ByVal idList As List(Of String)) As List(Of String)
        Return TaskClass.CloneList(idList)
    End Function
End Class
