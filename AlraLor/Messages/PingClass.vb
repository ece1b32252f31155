Namespace Messages
    ''' <summary>
    ''' Used to ping the server or a client.
    ''' </summary>
    <Serializable()> Public Class PingClass
        ''' <summary>
        ''' Defines the result of the ping operation.
        ''' </summary>
        Public Enum EnumPingResult
            ''' <summary>
            ''' OK is 0, so a default EnumPingResult value reads as OK.
            ''' </summary>
            OK
            Failed
        End Enum
    End Class
End Namespace
