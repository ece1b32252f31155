''' <summary>
''' Holds the settings for deleting attachments of an entity record: the entity, the record id and a
''' filter that defaults to "*". Clone makes a memberwise copy and then swaps Entity and EntityId
''' for their own CloneType results, so the copy does not reuse those pair objects. Filter is an
''' immutable string and carries over as is.
''' </summary>
Public Class TaskDynamicsCRMDeleteAttachmentsClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Local variables"
    Private typEntity As New StringKeyValuePair
    ''' <summary>
    ''' EntityId has no initializer and stays Nothing until set, whereas Entity gets a new empty
    ''' pair at construction.
    ''' </summary>
    Private typEntityId As StringKeyValuePair
    Private strFilter As String = "*"

#End Region

#Region "Public properties"
    Public Shadows Property Entity As StringKeyValuePair
        Get
            Return typEntity
        End Get
        Set(value As StringKeyValuePair)
            typEntity = value
        End Set
    End Property

    Public Shadows Property EntityId As StringKeyValuePair
        Get
            Return typEntityId
        End Get
        Set(value As StringKeyValuePair)
            typEntityId = value
        End Set
    End Property

    Public Shadows Property Filter As String
        Get
            Return strFilter
        End Get
        Set(value As String)
            strFilter = value
        End Set
    End Property
#End Region

    Public Overloads Function Clone() As Object Implements System.ICloneable.Clone
        Dim objDownloadClass As New TaskDynamicsCRMDeleteAttachmentsClass
        objDownloadClass = Me.MemberwiseClone

        ' The IsNot Nothing checks keep Clone from throwing when a caller has cleared Entity or
        ' when EntityId was never set; in that case the copy keeps Nothing as well.
        If Me.Entity IsNot Nothing Then objDownloadClass.Entity = Me.Entity.CloneType
        If Me.EntityId IsNot Nothing Then objDownloadClass.EntityId = Me.EntityId.CloneType

        Return objDownloadClass
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMDeleteAttachmentsClass
        Return Me.Clone
    End Function
End Class
