' Serializable record of one captured output stream of a task within a job, holding the raw bytes
' together with the stream type (standard output or standard error) and access times. LastUpdated
' is set to the construction time, and IsOld is left out of XML serialization.
Imports System
Imports System.Xml.Serialization

<Serializable()> _
Public Class OutputInfoClass

    Public Enum OutputT
        StandardError
        StandardOutput
    End Enum

#Region "Properties"

    ''' <summary>
    ''' Sets the stream type and both identifiers in one step; LastUpdated still takes Now from its
    ''' field initializer, and Output stays Nothing.
    ''' </summary>
    Public Sub New(ByVal ot As OutputT, ByVal jobId As String, ByVal taskId As String)
        typOutputType = ot
        strJobId = jobId
        strTaskId = taskId
    End Sub

    ''' <summary>
    ''' Parameterless constructor, which XmlSerializer needs to rebuild the object; the output type
    ''' then defaults to StandardOutput.
    ''' </summary>
    Public Sub New()

    End Sub

    Private typOutputType As OutputT = OutputT.StandardOutput
    Property OutputType() As OutputT
        Get
            Return typOutputType
        End Get
        Set(ByVal value As OutputT)
            typOutputType = value
        End Set
    End Property

    Private strJobId As String
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    Private strTaskId As String
    Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal value As String)
            strTaskId = value
        End Set
    End Property

    Private dteLastAccessed As Date
    Property LastAccessed() As Date
        Get
            Return dteLastAccessed
        End Get
        Set(ByVal value As Date)
            dteLastAccessed = value
        End Set
    End Property

    Private dteLastUpdated As Date = Now
    Property LastUpdated() As Date
        Get
            Return dteLastUpdated
        End Get
        Set(ByVal value As Date)
            dteLastUpdated = value
        End Set
    End Property

    Private bytOutput() As Byte
    Property Output() As Byte()
        Get
            Return bytOutput
        End Get
        Set(ByVal value As Byte())
            bytOutput = value
        End Set
    End Property

    Private bolIsOld As Boolean
    ''' <summary>
    ''' Ignored by XmlSerializer, so an object read back from XML always has IsOld set to False,
    ''' whatever it held when written.
    ''' </summary>
    <XmlIgnore()> _
    Property IsOld() As Boolean
        Get
            Return bolIsOld
        End Get
        Set(ByVal value As Boolean)
            bolIsOld = value
        End Set
    End Property

#End Region

End Class
