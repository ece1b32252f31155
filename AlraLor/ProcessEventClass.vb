' Serializable settings for watching one process start or stop, with a machine, a credential
' string and an interval, plus a field-by-field copy.
Imports System.ComponentModel

<Serializable()>
Public Class ProcessEventClass
  Implements ICloneable

  Public Property ProcessName As String = String.Empty
  Public WatchType As WatchT = WatchT.ProcessStart
  Public Property Machine As String = "."
  Public Property NetworkCredential As String = String.Empty
  Public Property Interval As Integer = 60

  Public Enum WatchT
    <Description("When a certain process start")> ProcessStart = 0
    <Description("When a certain process stop")> ProcessStop = 1
  End Enum

  Public Function CloneType() As ProcessEventClass
    Return DirectCast(Clone(), ProcessEventClass)
  End Function

  ''' <summary>
  ''' Copies all five members; they are strings, an integer and an enum, so the copy shares nothing
  ''' that can change.
  ''' </summary>
  Public Function Clone() As Object Implements ICloneable.Clone
    Dim obj As New ProcessEventClass
    obj.Interval = Me.Interval
    obj.Machine = Me.Machine
    obj.NetworkCredential = Me.NetworkCredential
    obj.ProcessName = Me.ProcessName
    obj.WatchType = Me.WatchType
    Return obj
  End Function

End Class
