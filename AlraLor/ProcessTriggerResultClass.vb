''' <summary>
''' Serializable record of one process's name, description, executable path, command line, creation
''' date and id.
''' </summary>
<Serializable()>
Public Class ProcessTriggerResultClass
  Public Property Name As String
  Public Property Description As String
  Public Property ExecutablePath As String
  Public Property CommandLine As String
  Public Property CreationDate As Date
  Public Property ProcessId As Integer
End Class
