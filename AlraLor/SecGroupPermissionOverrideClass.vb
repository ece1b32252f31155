''' <summary>
''' Serializable, cloneable pairing of a group Id with settings that override that group's
''' permissions.
''' </summary>
<Serializable()> _
Public Class SecGroupPermissionOverrideClass
    Implements ICloneable

    Private strGroupId As String
    Private typOverrideSettings As SecSettingClass

#Region "Properties"
    Public Property GroupId() As String
        Get
            Return strGroupId
        End Get
        Set(ByVal value As String)
            strGroupId = value
        End Set
    End Property
    Public Property OverrideSettings() As SecSettingClass
        Get
            Return typOverrideSettings
        End Get
        Set(ByVal value As SecSettingClass)
            typOverrideSettings = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' This is a memberwise copy only, so the copy and the original share one OverrideSettings
    ''' object, and a change to its contents through either object shows in both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim obj As SecGroupPermissionOverrideClass = Me.MemberwiseClone
        Return obj
    End Function

    Public Function CloneType() As SecGroupPermissionOverrideClass
        Return CType(Clone(), SecGroupPermissionOverrideClass)
    End Function

End Class
