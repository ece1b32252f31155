' Serializable list of process entries, each pairing a process name with a window title.
Imports System.Xml.Serialization

<Serializable()>
Public Class ProcessesClass
  <XmlArrayItem(GetType(AlraLor.ProcessClass))>
  Public ArrayProcesses As New ArrayList
End Class

<Serializable()> _
Public Class ProcessClass
  Public Property ProcessName As String
  Public Property WindowTitle As String
End Class
