''' <summary>
''' Serializable proxy settings: user name, password and host are stored as byte arrays, and the
''' defaults are NoProxy with credentials on.
''' </summary>
<Serializable()>
Public Class ProxyClass
  Enum ProxyT
    NoProxy = 0
    HTTP = 1
    SOCKS4 = 2
    SOCKS5 = 3
  End Enum
  Public Property UseCredentials As Boolean = True
  Public Property UserName() As Byte()
  Public Property PassWord() As Byte()
  Public Property Host() As Byte()
  Public Property Port As Integer
  Public ProxyType As ProxyT = ProxyT.NoProxy
End Class
