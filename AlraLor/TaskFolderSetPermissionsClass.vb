' Holds the settings for applying permission rules to folders: the user or group, a folder filter,
' which items to process, the rules themselves and three flags for removing existing permissions.
' Clone builds a new rule list filled with a copy of each rule, so editing rules on the copy
' leaves the original's list alone. The folder filter is copied by reference, so the copy and the
' source share one FolderFilterClass instance.
Imports System

#Region "Set Permissions"


Public Class TaskFolderSetPermissionsClass
    Implements ICloneable

    Private strUserOrGroup As String = String.Empty
    Public Property UserOrGroup() As String
        Get
            Return strUserOrGroup
        End Get
        Set(ByVal value As String)
            strUserOrGroup = Value
        End Set
    End Property

    Private objFolderFilter As New FolderFilterClass
    Public Property FolderFilter() As FolderFilterClass
        Get
            Return objFolderFilter
        End Get
        Set(ByVal value As FolderFilterClass)
            objFolderFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at Folders, so a new instance processes folders unless told otherwise.
    ''' </summary>
    Private typFolderProcessOptions As TaskFileCommonClass.FolderProcessOptionsT = TaskFileCommonClass.FolderProcessOptionsT.Folders
    Public Property FolderProcessOptions() As TaskFileCommonClass.FolderProcessOptionsT
        Get
            Return typFolderProcessOptions
        End Get
        Set(ByVal value As TaskFileCommonClass.FolderProcessOptionsT)
            typFolderProcessOptions = Value
        End Set
    End Property

    Private lstPermissionRules As New List(Of PermissionRuleClass)
    Public Property PermissionRules() As List(Of PermissionRuleClass)
        Get
            Return lstPermissionRules
        End Get
        Set(ByVal value As List(Of PermissionRuleClass))
            lstPermissionRules = Value
        End Set
    End Property

    Private bolRemoveAllExistingPermissions As Boolean
    Public Property RemoveAllExistingPermissions() As Boolean
        Get
            Return bolRemoveAllExistingPermissions
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissions = Value
        End Set
    End Property

    Private bolRemoveAllExistingPermissionsAssociatedWithThisUser As Boolean
    Public Property RemoveAllExistingPermissionsAssociatedWithThisUser() As Boolean
        Get
            Return bolRemoveAllExistingPermissionsAssociatedWithThisUser
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissionsAssociatedWithThisUser = Value
        End Set
    End Property

    Private bolRemoveAllExistingPermissionsAndInherited As Boolean
    Public Property RemoveAllExistingPermissionsAndInherited() As Boolean
        Get
            Return bolRemoveAllExistingPermissionsAndInherited
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissionsAndInherited = Value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' With Option Strict off in this file, the Object from MemberwiseClone narrows to this
        ' type without a cast. All of the copy's reference fields still point at the original's
        ' objects until they are replaced below.
        Dim obj As TaskFolderSetPermissionsClass = MemberwiseClone()
        Dim lstClone As New List(Of PermissionRuleClass)
        ' At this point obj still holds the original's list, so each rule is cloned from the
        ' source before the new list replaces it.
        For Each Element As PermissionRuleClass In obj.PermissionRules
            lstClone.Add(Element.CloneType)
        Next
        obj.PermissionRules = lstClone

        Return obj
    End Function

    Function CloneType() As TaskFolderSetPermissionsClass
        Return CType(Clone(), TaskFolderSetPermissionsClass)
    End Function
End Class
#End Region
