''' <summary>
''' Permission model in three layers: a user holds a permission set, the set holds one
''' SecSettingClass per area, and each SecSettingClass holds five rights (Add, Edit, Read, Delete,
''' Execute) as a four-valued setting. The permission set's constructor assigns every right in every
''' area, while a bare SecSettingClass starts all five at No. CloneType on the permission set copies
''' each area separately, whereas Clone on a user copies references, so the cloned user shares its
''' permission set with the original.
''' </summary>
<Serializable()>
Public Class SecPermissionsClass
  ''' <summary>
  ''' Names the five rights that each SecSettingClass holds as fields.
  ''' </summary>
  Public Enum ActionT
    Add = 0
    Edit = 1
    Delete = 2
    Execute = 3
    Read = 4
  End Enum

  ''' <summary>
  ''' Numbered 0 to 19, one per area field of this class except ClientConnections, which has no
  ''' value here.
  ''' </summary>
  Public Enum PermissionT
    Jobs = 0
    Tasks = 1
    Triggers = 2
    Conditions = 3
    Certificates = 4
    Notifications = 5
    TECollections = 6
    TEExceptions = 7
    ClientSettings = 8
    ServerSettings = 9
    PGPKeyRings = 10
    Processes = 11
    NetworkCrendentials = 12
    ManageServers = 13
    UserAdministration = 14
    Log = 15
    FTPConnections = 16
    Variables = 17
    ExportSettings = 18
    ImportSettings = 19
  End Enum

  ''' <summary>
  ''' Each area starts as a SecSettingClass with all rights No, until the constructor below
  ''' overwrites them.
  ''' </summary>
  Public Jobs As New SecSettingClass
  Public ClientConnections As New SecSettingClass
  Public Conditions As New SecSettingClass
  Public Certificates As New SecSettingClass
  Public Notifications As New SecSettingClass
  Public Tasks As New SecSettingClass
  Public TECollections As New SecSettingClass
  Public TEExceptions As New SecSettingClass
  Public Triggers As New SecSettingClass
  Public ClientSettings As New SecSettingClass
  Public ServerSettings As New SecSettingClass
  Public UserAdministration As New SecSettingClass
  Public NetworkCredentials As New SecSettingClass
  Public Processes As New SecSettingClass
  Public ManageServers As New SecSettingClass
  Public Log As New SecSettingClass
  Public FTPConnections As New SecSettingClass
  Public Variables As New SecSettingClass
  Public PGPKeyRings As New SecSettingClass
  Public ExportSettings As New SecSettingClass
  Public ImportSettings As New SecSettingClass

  ''' <summary>
  ''' Assigns all five rights in each of the 21 areas and sets none of them to No, so in a new set
  ''' every right is Yes, NAYes or NaNo.
  ''' </summary>
  Public Sub New()
    Me.Jobs.Add = SecSettingClass.SecSettingT.Yes
    Me.Jobs.Delete = SecSettingClass.SecSettingT.Yes
    Me.Jobs.Edit = SecSettingClass.SecSettingT.Yes
    ' Read is NAYes here and for Notifications, NetworkCredentials and Conditions; every other
    ' area has Read set to Yes.
    Me.Jobs.Read = SecSettingClass.SecSettingT.NAYes
    ' Jobs and Tasks are the only areas whose Execute is Yes; in all the others it is NaNo.
    Me.Jobs.Execute = SecSettingClass.SecSettingT.Yes
    Me.Notifications.Add = SecSettingClass.SecSettingT.Yes
    Me.Notifications.Edit = SecSettingClass.SecSettingT.Yes
    Me.Notifications.Delete = SecSettingClass.SecSettingT.Yes
    Me.Notifications.Read = SecSettingClass.SecSettingT.NAYes
    Me.Notifications.Execute = SecSettingClass.SecSettingT.NaNo
    Me.Tasks.Add = SecSettingClass.SecSettingT.Yes
    Me.Tasks.Delete = SecSettingClass.SecSettingT.Yes
    Me.Tasks.Edit = SecSettingClass.SecSettingT.Yes
    Me.Tasks.Execute = SecSettingClass.SecSettingT.Yes
    Me.Tasks.Read = SecSettingClass.SecSettingT.Yes
    Me.TECollections.Add = SecSettingClass.SecSettingT.Yes
    Me.TECollections.Delete = SecSettingClass.SecSettingT.Yes
    Me.TECollections.Edit = SecSettingClass.SecSettingT.Yes
    Me.TECollections.Execute = SecSettingClass.SecSettingT.NaNo
    Me.TECollections.Read = SecSettingClass.SecSettingT.Yes
    Me.TEExceptions.Add = SecSettingClass.SecSettingT.Yes
    Me.TEExceptions.Delete = SecSettingClass.SecSettingT.Yes
    Me.TEExceptions.Edit = SecSettingClass.SecSettingT.Yes
    Me.TEExceptions.Execute = SecSettingClass.SecSettingT.NaNo
    Me.TEExceptions.Read = SecSettingClass.SecSettingT.Yes
    Me.Triggers.Add = SecSettingClass.SecSettingT.Yes
    Me.Triggers.Delete = SecSettingClass.SecSettingT.Yes
    Me.Triggers.Edit = SecSettingClass.SecSettingT.Yes
    Me.Triggers.Execute = SecSettingClass.SecSettingT.NaNo
    Me.Triggers.Read = SecSettingClass.SecSettingT.Yes
    ' ClientSettings, ServerSettings and ManageServers share one pattern: Edit and Read are Yes,
    ' while Add, Delete and Execute are NaNo.
    Me.ClientSettings.Add = SecSettingClass.SecSettingT.NaNo
    Me.ClientSettings.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ClientSettings.Edit = SecSettingClass.SecSettingT.Yes
    Me.ClientSettings.Read = SecSettingClass.SecSettingT.Yes
    Me.ClientSettings.Execute = SecSettingClass.SecSettingT.NaNo
    Me.ServerSettings.Add = SecSettingClass.SecSettingT.NaNo
    Me.ServerSettings.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ServerSettings.Edit = SecSettingClass.SecSettingT.Yes
    Me.ServerSettings.Read = SecSettingClass.SecSettingT.Yes
    Me.ServerSettings.Execute = SecSettingClass.SecSettingT.NaNo
    Me.ManageServers.Add = SecSettingClass.SecSettingT.NaNo
    Me.ManageServers.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ManageServers.Edit = SecSettingClass.SecSettingT.Yes
    Me.ManageServers.Read = SecSettingClass.SecSettingT.Yes
    Me.ManageServers.Execute = SecSettingClass.SecSettingT.NaNo
    ' Log allows only Read; every other right is NaNo.
    Me.Log.Add = SecSettingClass.SecSettingT.NaNo
    Me.Log.Delete = SecSettingClass.SecSettingT.NaNo
    Me.Log.Edit = SecSettingClass.SecSettingT.NaNo
    Me.Log.Read = SecSettingClass.SecSettingT.Yes
    Me.Log.Execute = SecSettingClass.SecSettingT.NaNo
    Me.UserAdministration.Add = SecSettingClass.SecSettingT.Yes
    Me.UserAdministration.Delete = SecSettingClass.SecSettingT.Yes
    Me.UserAdministration.Edit = SecSettingClass.SecSettingT.Yes
    Me.UserAdministration.Execute = SecSettingClass.SecSettingT.NaNo
    Me.UserAdministration.Read = SecSettingClass.SecSettingT.Yes
    ' Processes allows Read and Delete but not Add or Edit, which are NaNo.
    Me.Processes.Add = SecSettingClass.SecSettingT.NaNo
    Me.Processes.Delete = SecSettingClass.SecSettingT.Yes
    Me.Processes.Edit = SecSettingClass.SecSettingT.NaNo
    Me.Processes.Execute = SecSettingClass.SecSettingT.NaNo
    Me.Processes.Read = SecSettingClass.SecSettingT.Yes
    Me.NetworkCredentials.Add = SecSettingClass.SecSettingT.Yes
    Me.NetworkCredentials.Delete = SecSettingClass.SecSettingT.Yes
    Me.NetworkCredentials.Edit = SecSettingClass.SecSettingT.Yes
    Me.NetworkCredentials.Execute = SecSettingClass.SecSettingT.NaNo
    Me.NetworkCredentials.Read = SecSettingClass.SecSettingT.NAYes
    Me.Conditions.Add = SecSettingClass.SecSettingT.Yes
    Me.Conditions.Delete = SecSettingClass.SecSettingT.Yes
    Me.Conditions.Edit = SecSettingClass.SecSettingT.Yes
    Me.Conditions.Read = SecSettingClass.SecSettingT.NAYes
    Me.Conditions.Execute = SecSettingClass.SecSettingT.NaNo
    Me.FTPConnections.Add = SecSettingClass.SecSettingT.Yes
    Me.FTPConnections.Delete = SecSettingClass.SecSettingT.Yes
    Me.FTPConnections.Edit = SecSettingClass.SecSettingT.Yes
    Me.FTPConnections.Read = SecSettingClass.SecSettingT.Yes
    Me.FTPConnections.Execute = SecSettingClass.SecSettingT.NaNo
    Me.Variables.Add = SecSettingClass.SecSettingT.Yes
    Me.Variables.Delete = SecSettingClass.SecSettingT.Yes
    Me.Variables.Edit = SecSettingClass.SecSettingT.Yes
    Me.Variables.Read = SecSettingClass.SecSettingT.Yes
    Me.Variables.Execute = SecSettingClass.SecSettingT.NaNo
    Me.PGPKeyRings.Add = SecSettingClass.SecSettingT.Yes
    Me.PGPKeyRings.Edit = SecSettingClass.SecSettingT.Yes
    Me.PGPKeyRings.Execute = SecSettingClass.SecSettingT.NaNo
    Me.PGPKeyRings.Delete = SecSettingClass.SecSettingT.Yes
    Me.PGPKeyRings.Read = SecSettingClass.SecSettingT.Yes
    ' ExportSettings and ImportSettings follow the settings pattern: Edit and Read are Yes and the
    ' other three are NaNo.
    Me.ExportSettings.Add = SecSettingClass.SecSettingT.NaNo
    Me.ExportSettings.Edit = SecSettingClass.SecSettingT.Yes
    Me.ExportSettings.Execute = SecSettingClass.SecSettingT.NaNo
    Me.ExportSettings.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ExportSettings.Read = SecSettingClass.SecSettingT.Yes
    Me.ImportSettings.Add = SecSettingClass.SecSettingT.NaNo
    Me.ImportSettings.Edit = SecSettingClass.SecSettingT.Yes
    Me.ImportSettings.Execute = SecSettingClass.SecSettingT.NaNo
    Me.ImportSettings.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ImportSettings.Read = SecSettingClass.SecSettingT.Yes

    ' ClientConnections, like Log, allows only Read.
    Me.ClientConnections.Add = SecSettingClass.SecSettingT.NaNo
    Me.ClientConnections.Edit = SecSettingClass.SecSettingT.NaNo
    Me.ClientConnections.Execute = SecSettingClass.SecSettingT.NaNo
    Me.ClientConnections.Delete = SecSettingClass.SecSettingT.NaNo
    Me.ClientConnections.Read = SecSettingClass.SecSettingT.Yes
    Me.Certificates.Add = SecSettingClass.SecSettingT.Yes
    ' Certificates can be added, deleted and read, but Edit is NaNo.
    Me.Certificates.Edit = SecSettingClass.SecSettingT.NaNo
    Me.Certificates.Execute = SecSettingClass.SecSettingT.NaNo
    Me.Certificates.Delete = SecSettingClass.SecSettingT.Yes
    Me.Certificates.Read = SecSettingClass.SecSettingT.Yes

  End Sub

  ''' <summary>
  ''' Each area gets its own copy of its settings, so a right changed on the copy leaves this set as
  ''' it was.
  ''' </summary>
  Public Function CloneType() As SecPermissionsClass
    ' MemberwiseClone copies the area references, so the copy shares every SecSettingClass with
    ' this set until the loop replaces each one.
    Dim copy As SecPermissionsClass = DirectCast(Me.MemberwiseClone(), SecPermissionsClass)
    ' GetFields() returns the public fields, all 21 of them SecSettingClass areas; a public field
    ' of another type would make the DirectCast throw, and an area left as Nothing throws when its
    ' rights are read.
    For Each area As System.Reflection.FieldInfo In GetType(SecPermissionsClass).GetFields()
      Dim setting As SecSettingClass = DirectCast(area.GetValue(Me), SecSettingClass)
      ' The rights are enum values, so the new object is fully independent; a field added to
      ' SecSettingClass must be copied here too, or the copy keeps it at that field's initial
      ' value.
      area.SetValue(copy, New SecSettingClass With {.Add = setting.Add, .Edit = setting.Edit, .Read = setting.Read, .Delete = setting.Delete, .Execute = setting.Execute})
    Next
    Return copy
  End Function
End Class
''' <summary>
''' Specific security settings class
''' When INO is not avialable like Certificates Collection and you create a value, N/A (NAYes) will apply when checking security
''' </summary>
<Serializable()>
Public Class SecSettingClass

  ''' <summary>
  ''' Yes is 0, the enum's default, so a SecSettingT that is never assigned reads as Yes; the fields
  ''' below start at No explicitly.
  ''' </summary>
  Public Enum SecSettingT
    Yes = 0
    No = 1
    ''' <summary>
    ''' When INO is not avialable
    ''' like Certificates Collection and you create a value, N/A (NAYes) will apply when checking security
    ''' </summary>
    NAYes = 2
    ''' <summary>
    ''' When INO is not avialable
    ''' like Certificates Collection and you create a value, N/A (NAYes) will apply when checking security
    ''' </summary>
    NaNo = 3
  End Enum

  ''' <summary>
  ''' A bare SecSettingClass has every right set to No; the SecPermissionsClass constructor replaces
  ''' all five in each of its areas.
  ''' </summary>
  Public Add As SecSettingT = SecSettingT.No
  Public Edit As SecSettingT = SecSettingT.No
  Public Read As SecSettingT = SecSettingT.No
  Public Delete As SecSettingT = SecSettingT.No
  ''' <summary>
  ''' Can I run a job
  ''' </summary>
  Public Execute As SecSettingT = SecSettingT.No
End Class
''' <summary>
''' Serializable user record: Email, Name, UserName and PassWord are byte arrays, and Sec holds the
''' user's rights.
''' </summary>
<Serializable()>
Public Class SecUserClass
  Implements ICloneable

  ''' <summary>
  ''' Identifier for sec user (GUID)
  ''' </summary>
  Public Property Id As String = Guid.NewGuid.ToString

  Public Property Email() As Byte()
  Public Property Name() As Byte()
  Public Property UserName() As Byte()
  Public Property PassWord() As Byte()
  Public Property Active As Boolean = True
  ''' <summary>
  ''' Each new user gets its own SecPermissionsClass with the constructor defaults.
  ''' </summary>
  Public Sec As New SecPermissionsClass

  Public Function CloneType() As SecUserClass
    Return DirectCast(Clone(), SecUserClass)
  End Function

  ''' <summary>
  ''' obj starts with its own fresh GUID and default permission set, and the assignments below
  ''' replace both, so the clone carries the original's Id.
  ''' </summary>
  Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim obj As New SecUserClass
    obj.Id = Me.Id
    ' Byte arrays are assigned by reference, so the clone shares the same arrays, and writing into
    ' one changes both.
    obj.Name = Me.Name
    obj.Email = Me.Email
    obj.UserName = Me.UserName
    obj.PassWord = Me.PassWord
    obj.Active = Me.Active
    ' For example, setting clone.Sec.Jobs.Add to No also changes Jobs.Add for the original user.
    obj.Sec = Me.Sec
    Return obj
  End Function

End Class
