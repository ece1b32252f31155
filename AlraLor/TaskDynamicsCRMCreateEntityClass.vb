''' <summary>
''' Holds the settings for creating an entity: the target entity pair and a list of attribute pairs,
''' plus the connection and version inherited from the shared base. Clone makes a memberwise copy
''' and then replaces Attributes with the result of TaskClass.CloneStringKeyValuePairList. The
''' Entity pair is not replaced, so it stays shared between the copy and its source.
''' </summary>
Public Class TaskDynamicsCRMCreateEntityClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    Private typEntity As New StringKeyValuePair
    Private lstAttributes As New List(Of StringKeyValuePair)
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

    Public Overloads Property Attributes As List(Of StringKeyValuePair)
        Get
            Return lstAttributes
        End Get
        Set(value As List(Of StringKeyValuePair))
            lstAttributes = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The memberwise copy must exist before Attributes is reassigned, because the assignment
    ''' targets the copy; reassigning on Me would alter the source instead.
    ''' </summary>
    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Dim objCreateEntity As TaskDynamicsCRMCreateEntityClass = Me.MemberwiseClone()

        'Clone all objects in the list
        objCreateEntity.Attributes = TaskClass.CloneStringKeyValuePairList(objCreateEntity.Attributes)

        Return objCreateEntity
    End Function

    Public Overloads Function CloneType() As TaskDynamicsCRMCreateEntityClass
        Return Me.Clone
    End Function
End Class
