''' <summary>
''' Holds a list of virtual machine names with a success flag and an error string. The list starts
''' empty and is stored and returned by reference.
''' </summary>
Public Class VirtualServerVMListClass
    Private lstVMNames As New Generic.List(Of String)
    Property VMNames() As Generic.List(Of String)
        Get
            Return lstVMNames
        End Get
        Set(value As Generic.List(Of String))
            lstVMNames = value
        End Set
    End Property

    Private bolSuccess As Boolean
    Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until set.
    ''' </summary>
    Private strErrorString As String
    Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property
End Class
