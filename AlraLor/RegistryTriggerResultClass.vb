''' <summary>
''' Serializable record naming a hive, key path, value name and its value, all as strings.
''' </summary>
<Serializable()>
Public Class RegistryTriggerResultClass
  Public Property Hive As String
  Public Property KeyPath As String
  Public Property ValueName As String
  Public Property Value As String
End Class
