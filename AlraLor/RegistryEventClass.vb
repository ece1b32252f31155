''' <summary>
''' Serializable settings for a registry change event: a hive, key path and value, the kind of
''' change (key, tree or value), a machine, a credential string and an interval, plus a
''' member-by-member copy so that edits to the copy leave the original unchanged.
''' </summary>
<Serializable()>
Public Class RegistryEventClass
  Implements ICloneable

  Public Property KeyPath As String
  Public Property Value As String
  Public Property Interval As Integer = 60
  Public HiveType As HiveT
  Public RegistryChangeType As RegistryChangeT
  Public Property Machine As String = "."
  Public Property NetworkCredential As String = String.Empty

  Public Enum RegistryChangeT
    RegistryKeyChange = 0
    RegistryTreeChange = 1
    RegistryValueChange = 2
  End Enum

  Public Enum HiveT
    HKEY_CLASSES_ROOT = 0
    HKEY_CURRENT_USER = 1
    HKEY_LOCAL_MACHINE = 2
    HKEY_USERS = 3
    HKEY_CURRENT_CONFIG = 4
  End Enum

  Public Function CloneType() As RegistryEventClass
    Return DirectCast(Clone(), RegistryEventClass)
  End Function
  ''' <summary>
  ''' Copies all seven members; the strings are immutable and the rest are values, so nothing is
  ''' shared that either side can change.
  ''' </summary>
  Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim obj As New RegistryEventClass
    obj.Interval = Me.Interval
    obj.HiveType = Me.HiveType
    obj.KeyPath = Me.KeyPath
    obj.Machine = Me.Machine
    obj.NetworkCredential = Me.NetworkCredential
    obj.RegistryChangeType = Me.RegistryChangeType
    obj.Value = Me.Value
    Return obj
  End Function
End Class
