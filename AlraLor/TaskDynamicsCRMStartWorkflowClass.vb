''' <summary>
''' Starts a workflow in Dynamics CRM
''' </summary>
''' <remarks></remarks>
Public Class TaskDynamicsCRMStartWorkflowClass
    Inherits TaskDynamicsCRMSharedClass
    Implements System.ICloneable
    ''' <summary>
    ''' Entity to start workflow in 
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntity As StringKeyValuePair = New StringKeyValuePair
        ''' <summary>
        ''' Entity to start workflow in 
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
    ''' Entity id to start workflow in 
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntityId As StringKeyValuePair
    ''' <summary>
    ''' Entity id to start workflow in 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EntityId() As StringKeyValuePair
        Get
            ' Unlike Entity, EntityId and WorkFlow have no initializer and start at the default
            ' value of StringKeyValuePair.
            Return Me.typEntityId
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typEntityId = value
        End Set
    End Property

    ''' <summary>
    ''' Workflow to execute
    ''' </summary>
    ''' <remarks></remarks>
    Private typWorkFlow As StringKeyValuePair
    ''' <summary>
    ''' Workflow to execute
    ''' </summary>
    ''' <remarks></remarks>
    Public Property WorkFlow() As StringKeyValuePair
        Get
            Return Me.typWorkFlow
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typWorkFlow = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field, including those inherited from
    ''' TaskDynamicsCRMSharedClass. It does not clone the objects those fields refer to: Entity,
    ''' EntityId and WorkFlow are not copied separately here.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskDynamicsCRMStartWorkflowClass
        ' The cast cannot fail because MemberwiseClone returns an object of the same runtime type.
        Return CType(Me.Clone, TaskDynamicsCRMStartWorkflowClass)
    End Function
End Class
