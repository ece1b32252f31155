' Describes downloading files from a source folder to a destination folder over a connection,
' filtered by a file mask. It also carries a credential reference and a rule for files that
' already exist. All fields are strings or an enum, so the memberwise Clone gives an independent
' copy.
Imports System.Xml.Serialization
Public Class TaskSharepointDownloadFilesClass
    Implements ICloneable
    Public Sub New()
        ' FileMask starts as "*"; SourceFolder, DestinationFolder and ConnectionId stay Nothing
        ' until set.
        strFileMask = "*"
        ' Credential is already "" from its initializer, so this repeats that value; either way it
        ' is never Nothing on a new instance.
        strCredential = ""
    End Sub

    Private strConnectionId As String
    Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Private strSourceFolder As String
    Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(value As String)
            strSourceFolder = value
        End Set
    End Property


    Private strFileMask As String
    Property FileMask() As String
        Get
            Return strFileMask
        End Get
        Set(value As String)
            strFileMask = value
        End Set
    End Property

    Private strCredential As String = ""
    Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(value As String)
            strCredential = value
        End Set
    End Property

    Private strDestinationFolder As String
    Property DestinationFolder() As String
        Get
            Return strDestinationFolder
        End Get
        Set(value As String)
            strDestinationFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Existing destination files default to Overwrite.
    ''' </summary>
    Private typExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Property ExistAction() As EnumClass.ExistActionT
        Get
            Return typExistAction
        End Get
        Set(value As EnumClass.ExistActionT)
            typExistAction = value
        End Set
    End Property


    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointDownloadFilesClass
        Return CType(Me.Clone(), TaskSharepointDownloadFilesClass)
    End Function
End Class
