''' <summary>
''' Holds the settings for an upload task: a connection, a bucket, a destination folder, a resource
''' id and a FileFilterClass that picks the files. Clone is a memberwise copy, so a clone shares its
''' filter with the original and a change to either filter shows in both.
''' </summary>
<Serializable()> _
Public Class TaskCloudUploadFilesClass
    Implements ICloneable

#Region "Declarations"

    Private strConnection As String = String.Empty
    Private strBucket As String = String.Empty
    ''' <summary>
    ''' These two fields have no initialiser and read Nothing until set, while Connection and Bucket
    ''' start empty.
    ''' </summary>
    Private strDestinationFolder As String
    Private strResourceId As String
    Private objFileFilter As New FileFilterClass

#End Region

#Region "Properties"

    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
        End Set
    End Property

    Public Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property

    Public Property DestinationFolder() As String
        Get
            Return strDestinationFolder
        End Get
        Set(value As String)
            strDestinationFolder = value
        End Set
    End Property

    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(value As String)
            strResourceId = value
        End Set
    End Property

    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    Public Function CloneType() As TaskCloudUploadFilesClass
        Return DirectCast(Me.Clone(), TaskCloudUploadFilesClass)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

#End Region
End Class
