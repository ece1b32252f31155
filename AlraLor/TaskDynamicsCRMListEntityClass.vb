''' <summary>
''' Holds the settings for listing records of an entity, returning the attribute named by
''' AttributeName, which defaults to "ID". Clone is memberwise, so the Entity pair object is shared
''' between the copy and its source.
''' </summary>
Public Class TaskDynamicsCRMListEntityClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    Private typEntity As New StringKeyValuePair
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

    Public Overloads Function CloneType() As TaskDynamicsCRMListEntityClass
        Return Me.Clone
    End Function
End Class
