''' <summary>
''' The outcome of a login to a remote server.
''' </summary>
<Serializable()> _
Public Class LoginResultClass
    Public Enum ResultT
        WrongPassWord
    End Enum
End Class
