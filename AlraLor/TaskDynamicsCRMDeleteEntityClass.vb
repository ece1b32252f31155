''' <summary>
''' Holds the settings naming an entity and a record id to delete, on top of the connection and
''' version from the shared base. Clone is a plain memberwise copy, so the copy and its source refer
''' to the same Entity and EntityId pair objects. A change to the contents of either pair shows in
''' both.
''' </summary>
Public Class TaskDynamicsCRMDeleteEntityClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    Private typEntity As New StringKeyValuePair
    ''' <summary>
    ''' EntityId starts Nothing, and only Entity is created at construction.
    ''' </summary>
    Private typEntityId As StringKeyValuePair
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
#End Region

    Public Overloads Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMDeleteEntityClass
        Return Me.Clone
    End Function
End Class
