''' <summary>
''' Stores a sound file path and a credential string for a play-sound task; Clone returns a shallow
''' copy.
''' </summary>
<Serializable()> _
Public Class TaskPlaySoundClass
    Implements ICloneable

#Region "Fields"
    Private _credential As String = ""
    ''' <summary>
    ''' Starts as Nothing, unlike _credential, which starts empty.
    ''' </summary>
    Private _filePath As String
#End Region

#Region "Properties"
    Public Property Credential() As String
        Get
            Return _credential
        End Get
        Set(ByVal value As String)
            _credential = value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return _filePath
        End Get
        Set(ByVal value As String)
            _filePath = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Both fields are strings, so the shallow copy shares nothing mutable.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
