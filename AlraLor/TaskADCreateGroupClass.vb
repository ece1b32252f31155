' Carries the settings of a directory group creation task. It adds a name, display name,
' description, group type and scope to the credential and parent path inherited from
' TaskADCommonClass. New instances default to a Security group with DomainLocalGroup scope.
Imports System
<Serializable()> _
Public Class TaskADCreateGroupClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"

    Private nameValue As String
    Public Property Name() As String
        Get
            Return nameValue
        End Get
        Set(ByVal value As String)
            nameValue = value
        End Set
    End Property

    Private displayNameVlaue As String
    Public Property DisplayName() As String
        Get
            Return displayNameVlaue
        End Get
        Set(ByVal value As String)
            displayNameVlaue = value
        End Set
    End Property

    ''' <summary>
    ''' Like Name and DisplayName, this is stored exactly as given; none of the three is derived
    ''' from another.
    ''' </summary>
    Private descriptionValue As String
    Public Property Description() As String
        Get
            Return descriptionValue
        End Get
        Set(ByVal value As String)
            descriptionValue = value
        End Set
    End Property

    Private strGroupTypeValue As GroupTypeEnum = GroupTypeEnum.Security
    Public Property GroupType() As GroupTypeEnum
        Get
            Return strGroupTypeValue
        End Get
        Set(ByVal value As GroupTypeEnum)
            strGroupTypeValue = value
        End Set
    End Property

    Private strGroupScopeValue As GroupScopeEnum = GroupScopeEnum.DomainLocalGroup
    Public Property GroupScope() As GroupScopeEnum
        Get
            Return strGroupScopeValue
        End Get
        Set(ByVal value As GroupScopeEnum)
            strGroupScopeValue = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A memberwise copy yields an independent copy here, because every field, including the
    ''' inherited ones, is a string or an enum value.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADCreateGroupClass
        Dim obj As New TaskADCreateGroupClass
        obj = CType(Clone(), TaskADCreateGroupClass)
        Return obj
    End Function

End Class
