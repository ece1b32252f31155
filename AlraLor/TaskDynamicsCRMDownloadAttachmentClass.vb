''' <summary>
''' Holds the settings for downloading attachments into a destination folder, filtered by a source
''' file mask that defaults to "*.*". Both settings are immutable strings, so the memberwise copy
''' made by Clone shares nothing that either instance could change in place.
''' </summary>
Public Class TaskDynamicsCRMDownloadAttachmentClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Local variables"
    ''' <summary>
    ''' DestinationFolder has no default and stays Nothing until it is assigned.
    ''' </summary>
    Private strDestinationFolder As String
    Private strSourceFileMask As String = "*.*"
#End Region

#Region "Public properties"

    Public Property DestinationFolder As String
        Get
            Return strDestinationFolder
        End Get
        Set(value As String)
            strDestinationFolder = value
        End Set
    End Property

    Public Property SourceFileMask As String
        Get
            Return strSourceFileMask
        End Get
        Set(value As String)
            strSourceFileMask = value
        End Set
    End Property
#End Region

    Public Overloads Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMDownloadAttachmentClass
        Return Me.Clone
    End Function
End Class
