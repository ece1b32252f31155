''' <summary>
''' Serializable result holding one folder count, which stays 0 until a caller sets it.
''' </summary>
<Serializable()> _
Public Class TaskListFoldersResultClass
    Private intNoFolders As Integer = 0
    Property NoFolders() As Integer
        Get
            Return intNoFolders
        End Get
        Set(value As Integer)
            intNoFolders = value
        End Set
    End Property
End Class
