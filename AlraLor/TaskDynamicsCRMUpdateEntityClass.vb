''' <summary>
''' Settings for updating one Dynamics CRM record: Entity names the entity, EntityId the record, and
''' Attributes the field/value pairs to write, on top of the members inherited from
''' TaskDynamicsCRMSharedClass. Entity starts as a new pair while EntityId starts as Nothing. Clone
''' first takes a MemberwiseClone, which copies every field including inherited ones, then swaps in
''' the list returned by TaskClass.CloneStringKeyValuePairList, so the clone's Attributes comes from
''' that helper instead of the field copied by MemberwiseClone. CloneType casts the result of Clone
''' back to this type.
''' </summary>
Public Class TaskDynamicsCRMUpdateEntityClass
    Inherits TaskDynamicsCRMSharedClass
    Implements System.ICloneable
    ''' <summary>
    ''' Entity to Update 
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntity As StringKeyValuePair = New StringKeyValuePair
        ''' <summary>
        ''' Entity to Update 
        ''' </summary>
        ''' <remarks></remarks>
    Public Property Entity() As StringKeyValuePair
        Get
            Return Me.typEntity
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typEntity = value
        End Set
    End Property

    ''' <summary>
    ''' Entity id to update 
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntityId As StringKeyValuePair
    ''' <summary>
    ''' Entity id to update 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EntityId() As StringKeyValuePair
        Get
            Return Me.typEntityId
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typEntityId = value
        End Set
    End Property
    Private lstAttributes As New List(Of StringKeyValuePair)
    Public Property Attributes() As List(Of StringKeyValuePair)
        Get
            Return lstAttributes
        End Get
        Set(ByVal value As List(Of StringKeyValuePair))
            lstAttributes = value
        End Set
    End Property

    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Dim obj As TaskDynamicsCRMUpdateEntityClass = CType(MemberwiseClone(), TaskDynamicsCRMUpdateEntityClass)
        obj.Attributes = TaskClass.CloneStringKeyValuePairList(obj.Attributes)
        Return obj
    End Function

    Public Function CloneType() As TaskDynamicsCRMUpdateEntityClass
        Return CType(Me.Clone, TaskDynamicsCRMUpdateEntityClass)
    End Function
End Class
