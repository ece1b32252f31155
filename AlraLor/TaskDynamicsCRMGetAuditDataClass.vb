''' <summary>
''' Holds the settings that select an entity and a record id whose audit data is fetched, with the
''' connection and version coming from the shared base. Clone copies memberwise, so Entity and
''' EntityId are the same objects in the copy and in its source.
''' </summary>
Public Class TaskDynamicsCRMGetAuditDataClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    Private typEntity As New StringKeyValuePair
    ''' <summary>
    ''' EntityId starts Nothing, while Entity is created empty.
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

    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMGetAuditDataClass
        Return Me.Clone
    End Function
End Class
