''' <summary>
''' Holds the serializable settings for listing volumes: the connection, a filter that defaults to
''' String.Empty, and the volume ids as one string. Clone is memberwise, and every field is an
''' immutable string, so the copy is fully independent of its source.
''' </summary>
<Serializable()> _
Public Class TaskEC2ListVolumesClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String
    Private strFilter As String = String.Empty
    ''' <summary>
    ''' VolumeIds is a single string with no default, so it starts Nothing; this class does not
    ''' define how several ids would be separated within it.
    ''' </summary>
    Private strVolumeIds As String
#End Region

#Region "Public Properties"
    Public Property Connection As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Public Property Filter As String
        Get
            Return strFilter
        End Get
        Set(ByVal value As String)
            strFilter = value
        End Set
    End Property

    Public Property VolumeIds As String
        Get
            Return strVolumeIds
        End Get
        Set(ByVal value As String)
            strVolumeIds = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskEC2ListVolumesClass
        Return Me.Clone
    End Function

End Class
