''' <summary>
''' Holds the settings for reading one record: which entity, which record id, and which attribute to
''' return. AttributeName defaults to the literal "ID", and EntityId starts as Nothing. Clone copies
''' memberwise, leaving the Entity and EntityId pairs shared between the copy and its source, while
''' the AttributeName string is immutable and safe to share.
''' </summary>
Public Class TaskDynamicsCRMGetEntityClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    Private typEntity As New StringKeyValuePair
    Private typEntityId As StringKeyValuePair
    ''' <summary>
    ''' A new task reads the attribute named "ID" unless the caller sets another name.
    ''' </summary>
    Private strAttributeName As String = "ID"
#End Region

#Region "Public Properties"
    Public Overloads Property Entity As StringKeyValuePair
        Get
            Return typEntity
        End Get
        Set(value As StringKeyValuePair)
            typEntity = value
        End Set
    End Property

    Public Overloads Property EntityId As StringKeyValuePair
        Get
            Return typEntityId
        End Get
        Set(value As StringKeyValuePair)
            typEntityId = value
        End Set
    End Property

    Public Property AttributeName As String
        Get
            Return strAttributeName
        End Get
        Set(value As String)
            strAttributeName = value
        End Set
    End Property
#End Region

    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMGetEntityClass
        Return Me.Clone
    End Function
End Class
