''' <summary>
''' Holds the settings that describe one service binding: a binding type name, its address as text,
''' and the security mode and client credential types from System.ServiceModel. It is a plain
''' serializable record with no logic. Each property reads or writes one private field, so the
''' constructor's defaults are what a caller gets for anything it does not set.
''' </summary>
<Serializable()> Public Class BindingInfoClass

   Private strBindingType, strBindingUri As String
   Private typSecurityMode As System.ServiceModel.SecurityMode
   Private typBasicHttpSecurityMode As System.ServiceModel.BasicHttpSecurityMode
   Private typHTTPClientCredentialType As System.ServiceModel.HttpClientCredentialType
   Private typTCPClientCredentialType As System.ServiceModel.TcpClientCredentialType

   ''' <summary>
   ''' Both strings start as empty strings rather than Nothing, so callers can compare or join them
   ''' without a null check. Both security modes start at None and the TCP credential type at None,
   ''' while the HTTP credential type starts at Basic even though no security mode is chosen.
   ''' </summary>
   Public Sub New()
      strBindingType = ""
      strBindingUri = ""
      typSecurityMode = ServiceModel.SecurityMode.None
      typBasicHttpSecurityMode = ServiceModel.BasicHttpSecurityMode.None
      typHTTPClientCredentialType = ServiceModel.HttpClientCredentialType.Basic
      typTCPClientCredentialType = ServiceModel.TcpClientCredentialType.None
   End Sub

   Public Property BindingType() As String
      Get
         Return strBindingType
      End Get
      Set(ByVal value As String)
         strBindingType = value
      End Set
   End Property

   Public Property BindingUri() As String
      Get
         Return strBindingUri
      End Get
      Set(ByVal value As String)
         strBindingUri = value
      End Set
   End Property

   Public Property SecurityMode() As ServiceModel.SecurityMode
      Get
         Return typSecurityMode
      End Get
      Set(ByVal value As ServiceModel.SecurityMode)
         typSecurityMode = value
      End Set
   End Property

   Public Property BasicHttpSecurityMode() As ServiceModel.BasicHttpSecurityMode
      Get
         Return typBasicHttpSecurityMode
      End Get
      Set(ByVal value As ServiceModel.BasicHttpSecurityMode)
         typBasicHttpSecurityMode = value
      End Set
   End Property

   Public Property HTTPClientCredentialType() As ServiceModel.HttpClientCredentialType
      Get
         Return typHTTPClientCredentialType
      End Get
      Set(ByVal value As ServiceModel.HttpClientCredentialType)
         typHTTPClientCredentialType = value
      End Set
   End Property

   Public Property TCPClientCredentialType() As ServiceModel.TcpClientCredentialType
      Get
         Return typTCPClientCredentialType
      End Get
      Set(ByVal value As ServiceModel.TcpClientCredentialType)
         typTCPClientCredentialType = value
      End Set
   End Property

End Class
