''' <summary>
''' Serializable result holding one file count, which stays 0 until set.
''' </summary>
<Serializable()> _
Public Class TaskListFilesResultClass
    Private intNoFiles As Integer = 0
    Property NoFiles() As Integer
        Get
            Return intNoFiles
        End Get
        Set(value As Integer)
            intNoFiles = value
        End Set
    End Property
End Class
