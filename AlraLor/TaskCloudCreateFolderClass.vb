''' <summary>
''' Serializable, cloneable settings for creating a cloud folder: connection, bucket, folder path
''' and resource identifier. Clone is a memberwise copy, and because every field is a string, the
''' copy can be changed without affecting the original.
''' </summary>
<Serializable()> _
Public Class TaskCloudCreateFolderClass
    Implements ICloneable

#Region "Properties"

    ''' <summary>
    ''' Starts as Nothing, while Bucket starts as String.Empty, so the two need different empty
    ''' checks.
    ''' </summary>
    Private strConnection As String
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Private strBucket As String = String.Empty
    Public Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property

    Private strFolderPath As String
    Public Property FolderPath() As String
        Get
            Return strFolderPath
        End Get
        Set(ByVal value As String)
            strFolderPath = value
        End Set
    End Property

    Private strResourceId As String
    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(ByVal value As String)
            strResourceId = value
        End Set
    End Property

#End Region

    Public Shadows Function CloneType() As TaskCloudCreateFolderClass
        Return CType(Clone(), TaskCloudCreateFolderClass)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
