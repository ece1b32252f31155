' Message that identifies one exit code to delete by the id of its collection plus its code
' number; the id starts empty rather than Nothing.
Namespace Messages
Public Class ExitCodeDeleteClass

#Region "Variables - Public"
    Private strExitCodeCollectionId As String = String.Empty
    ''' <summary>
    ''' Defaults to 0, which is itself a valid key in the collection's index, so an unset message
    ''' still names code 0.
    ''' </summary>
    Private intCode As Integer
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property ExitCodeCollectionId() As String
        Get
            Return strExitCodeCollectionId
        End Get
        Set(ByVal value As String)
            strExitCodeCollectionId = value
        End Set
    End Property
    Public Property Code() As Integer
        Get
            Return intCode
        End Get
        Set(ByVal value As Integer)
            intCode = value
        End Set
    End Property

#End Region 'Properties - Public

End Class
End Namespace
