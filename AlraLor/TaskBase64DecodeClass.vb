''' <summary>
''' Decode Base64 Task
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class TaskBase64DecodeClass
    Implements System.ICloneable
    ''' <summary>
    ''' Source type of the data to be decoded
    ''' </summary>
    ''' <remarks></remarks>
    Private typSourceType As EnumClass.DataSourceT = EnumClass.DataSourceT.Variable
    ''' <summary>
    ''' Source type of the data to be decoded
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SourceType() As EnumClass.DataSourceT
        Get
            ' Defaults to Variable, and DestinationType defaults to Output.
            Return typSourceType
        End Get
        Set(ByVal value As EnumClass.DataSourceT)
            typSourceType = value
        End Set
    End Property
    ''' <summary>
    ''' Filter information if source type is a file.
    ''' </summary>
    ''' <remarks></remarks>
    Private objFileFilter As New FileFilterClass()
    ''' <summary>
    ''' Filter information if source type is a file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Source value of the data to be decoded
    ''' </summary>
    ''' <remarks></remarks>
    Private typVariableValue As Byte()
    ''' <summary>
    ''' Source value of the data to be decoded
    ''' </summary>
    ''' <remarks></remarks>
    Public Property VariableValue() As Byte()
        Get
            ' Starts as Nothing; no array exists until one is assigned.
            Return typVariableValue
        End Get
        Set(ByVal value As Byte())
            typVariableValue = value
        End Set
    End Property

    ''' <summary>
    ''' Destination type for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Private typDestinationType As EnumClass.DestinationT = EnumClass.DestinationT.Output
    ''' <summary>
    ''' Destination type for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DestinationType() As EnumClass.DestinationT
        Get
            Return typDestinationType
        End Get
        Set(ByVal value As EnumClass.DestinationT)
            typDestinationType = value
        End Set
    End Property

    ''' <summary>
    ''' Destination folder type for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Private typDestinationFolderType As FileFilterClass.DestinationFolderT = FileFilterClass.DestinationFolderT.Custom
    ''' <summary>
    ''' Destination folder type for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DestinationFolderType() As FileFilterClass.DestinationFolderT
        Get
            Return typDestinationFolderType
        End Get
        Set(ByVal value As FileFilterClass.DestinationFolderT)
            typDestinationFolderType = value
        End Set
    End Property

    ''' <summary>
    ''' Destination folder for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Private strDestinationFolder As String = String.Empty
    ''' <summary>
    ''' Destination folder for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DestinationFolder() As String
        Get
            ' Starts empty while DestinationFolderType defaults to Custom.
            Return strDestinationFolder
        End Get
        Set(ByVal value As String)
            strDestinationFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Destination file mask for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Private strDestinationFileMask As String = "*"
    ''' <summary>
    ''' Destination file mask for the output of the decoded data
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DestinationFileMask() As String
        Get
            ' Defaults to "*".
            Return strDestinationFileMask
        End Get
        Set(ByVal value As String)
            strDestinationFileMask = value
        End Set
    End Property

    ''' <summary>
    ''' Enable string postprocessing with variables? 
    ''' </summary>
    ''' <remarks></remarks>
    Private bolPostProcessWithVariable As Boolean = False
    ''' <summary>
    ''' Enable string postprocessing with variables? 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PostProcessWithVariable() As Boolean
        Get
            ' Defaults to False.
            Return bolPostProcessWithVariable
        End Get
        Set(ByVal value As Boolean)
            bolPostProcessWithVariable = value
        End Set
    End Property

    ''' <summary>
    ''' String to be variable post processed
    ''' </summary>
    ''' <remarks></remarks>
    Private strPostProcessVariable As String = "{STRING(Replace|{NEWNAME()}|oldValue|newValue)}"
    ''' <summary>
    ''' String to be variable post processed
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PostProcessVariable() As String
        Get
            ' The default is a sample expression. It is stored whatever PostProcessWithVariable
            ' holds.
            Return strPostProcessVariable
        End Get
        Set(ByVal value As String)
            strPostProcessVariable = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone is shallow. VariableValue is an array, so the clone and the original share
    ''' the same bytes. Changing an element shows in both, while assigning a new array through the
    ''' property affects only one. FileFilter is not cloned here either.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskBase64DecodeClass
        ' The cast cannot fail because MemberwiseClone keeps the runtime type.
        Return CType(Me.Clone, TaskBase64DecodeClass)
    End Function
End Class
