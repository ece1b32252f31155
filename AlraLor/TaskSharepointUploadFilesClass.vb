' Holds a connection id, a file filter, an exist action and a destination folder, and copies
' itself memberwise only.
Imports System.Xml.Serialization
Public Class TaskSharepointUploadFilesClass
    Implements ICloneable
    Public Sub New()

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

    ''' <summary>
    ''' Starts as a new FileFilterClass. MemberwiseClone copies this reference, so a clone and its
    ''' source share one filter object.
    ''' </summary>
    Private objFileFilter As New FileFilterClass
    Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Existing files default to Overwrite.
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

    ''' <summary>
    ''' The backing field is strRelativeDestination, but the property exposes it as
    ''' DestinationFolder; it stays Nothing until set.
    ''' </summary>
    Private strRelativeDestination As String
    Property DestinationFolder() As String
        Get
            Return strRelativeDestination
        End Get
        Set(value As String)
            strRelativeDestination = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointUploadFilesClass
        Return CType(Me.Clone(), TaskSharepointUploadFilesClass)
    End Function
End Class
