''' <summary>
''' MemberwiseClone in Clone also copies the fields inherited from TaskFileCommonClass.
''' </summary>
Public Class TaskFileSetPermissionsClass
    Inherits TaskFileCommonClass
    Implements System.ICloneable
    ''' <summary>
    ''' The user or group to set pasermissions for
    ''' </summary>
    ''' <remarks></remarks>
    Private strUserOrGroup As String = String.Empty
    ''' <summary>
    ''' The user or group to set pasermissions for
    ''' </summary>
    ''' <remarks></remarks>
    Public Property UserOrGroup() As String
        Get
            Return strUserOrGroup
        End Get
        Set(ByVal value As String)
            strUserOrGroup = value
        End Set
    End Property


    ''' <summary>
    ''' File filter
    ''' </summary>
    ''' <remarks></remarks>
    Private objFileFilter As FileFilterClass = New FileFilterClass
    ''' <summary>
    ''' File filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Permissions for included files
    ''' </summary>
    ''' <remarks></remarks>
    Private lstPermissionRules As List(Of PermissionRuleClass) = New List(Of PermissionRuleClass)
    ''' <summary>
    ''' Permissions for included files
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PermissionRules() As List(Of PermissionRuleClass)
        Get
            ' Starts empty. Rules are kept in the order they are added, and duplicates are not
            ' removed here.
            Return lstPermissionRules
        End Get
        Set(ByVal value As List(Of PermissionRuleClass))
            lstPermissionRules = value
        End Set
    End Property

    ''' <summary>
    ''' Remove all existing permissions before setting new
    ''' </summary>
    ''' <remarks></remarks>
    Private bolRemoveAllExistingPermissions As Boolean
    ''' <summary>
    ''' Remove all existing permissions before setting new
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RemoveAllExistingPermissions() As Boolean
        Get
            ' The three remove flags all default to False and are independent properties. Nothing
            ' here stops more than one of them being set.
            Return bolRemoveAllExistingPermissions
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissions = value
        End Set
    End Property

    ''' <summary>
    ''' Remove all permissions associated with this user and group before setting new
    ''' </summary>
    ''' <remarks></remarks>
    Private bolRemoveAllExistingPermissionsAssociatedWithThisUser As Boolean
    ''' <summary>
    ''' Remove all permissions associated with this user and group before setting new
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RemoveAllExistingPermissionsAssociatedWithThisUser() As Boolean
        Get
            Return bolRemoveAllExistingPermissionsAssociatedWithThisUser
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissionsAssociatedWithThisUser = value
        End Set
    End Property

    ''' <summary>
    ''' Remove all existing permissions and permissions inherited from parent folders before setting new permissions
    ''' </summary>
    ''' <remarks></remarks>
    Private bolRemoveAllExistingPermissionsAndInherited As Boolean
    ''' <summary>
    ''' Remove all existing permissions and permissions inherited from parent folders before setting new permissions
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RemoveAllExistingPermissionsAndInherited() As Boolean
        Get
            Return bolRemoveAllExistingPermissionsAndInherited
        End Get
        Set(ByVal value As Boolean)
            bolRemoveAllExistingPermissionsAndInherited = value
        End Set
    End Property


    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        ' MemberwiseClone alone would share the rule list and its rule objects with the original.
        Dim obj As TaskFileSetPermissionsClass = CType(MemberwiseClone(), TaskFileSetPermissionsClass)
        Dim NewRules As New List(Of PermissionRuleClass)
        ' Each rule is cloned, so editing a rule on the copy leaves the original's rule untouched.
        ' Throws a NullReferenceException if PermissionRules was set to Nothing or holds a Nothing
        ' element.
        For Each rule As PermissionRuleClass In obj.PermissionRules
            NewRules.Add(rule.CloneType)
        Next
        ' Only the rule list is replaced; FileFilter is not cloned here.
        obj.PermissionRules = NewRules
        Return obj
    End Function

    Public Function CloneType() As TaskFileSetPermissionsClass
        Return CType(Me.Clone, TaskFileSetPermissionsClass)
    End Function
End Class
