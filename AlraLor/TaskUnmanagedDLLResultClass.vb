''' <summary>
''' Carries the outcome of a DLL function call: a success flag, an error text and the returned
''' value. The three are independent plain properties, so whoever fills the result sets each one.
''' </summary>
<Serializable()> _
Public Class TaskUnmanagedDLLResultClass

#Region "Private"
    Private bolSuccess As Boolean 'If success
    Private strErrorString As String 'Exception
    Private objResult As Object 'Return object


#End Region

#Region "Properties"
    Public Property Success() As Boolean
        Get
            Success = bolSuccess
        End Get
        Set(ByVal Value As Boolean)
            bolSuccess = Value
        End Set
    End Property

    Public Property ErrorString() As String
        Get
            ErrorString = strErrorString
        End Get
        Set(ByVal Value As String)
            strErrorString = Value
        End Set
    End Property

    Public Property Result() As Object
        Get
            ' Held as Object, so a value-type return such as Int32 comes back boxed and needs a
            ' cast.
            Result = objResult
        End Get
        Set(ByVal value As Object)
            objResult = value
        End Set
    End Property

#End Region

End Class
