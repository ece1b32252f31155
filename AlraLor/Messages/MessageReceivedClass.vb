Namespace Messages
    ''' <summary>
    ''' Sent to the server to indicate that the message connection has been established. 
    ''' </summary>
    <Serializable()> Public Class MessageReceivedClass
    End Class
End Namespace
