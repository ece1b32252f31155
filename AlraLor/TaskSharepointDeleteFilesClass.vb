' Describes deleting files from a folder, selected by a file mask, over a given connection, and
' makes shallow copies of itself.
Imports System.Xml.Serialization
Public Class TaskSharepointDeleteFilesClass
    Implements ICloneable
    ''' <summary>
    ''' FileMask starts as "*", while ConnectionId and SourceFolder stay Nothing until set.
    ''' </summary>
    Public Sub New()
        strFileMask = "*"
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

    ''' <summary>
    ''' All fields are strings, so the memberwise copy shares nothing that can change.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointDeleteFilesClass
        Return CType(Me.Clone(), TaskSharepointDeleteFilesClass)
    End Function
End Class
