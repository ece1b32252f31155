''' <summary>
''' Carries the reply to an EC2 data request: a success flag, an error text and the returned data as
''' string key/value pairs. Success starts False and ErrorString starts Nothing. The list is created
''' empty, so a reader can enumerate it even when nothing was added.
''' </summary>
Public Class TaskEC2DataResponseClass

#Region "Variables"
    Private bolSuccess As Boolean
    Private strErrorString As String
    Private typKeyValuePairList As New List(Of StringKeyValuePair)
#End Region

#Region "Public properties"
    Public Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Public Property ErrorString As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property

    Public Property KeyValuePairList As List(Of StringKeyValuePair)
        Get
            Return typKeyValuePairList
        End Get
        Set(value As List(Of StringKeyValuePair))
            typKeyValuePairList = value
        End Set
    End Property
#End Region

End Class
