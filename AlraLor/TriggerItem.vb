' Describes a trigger for display: an id, a description, and the trigger, time-trigger and
' event-trigger kinds, which GetTriggerSpecialImage uses to pick an icon. Time triggers of the
' custom or interval kind get their own images, and event triggers take the image that
' TriggerClass gives for their event kind. Cloning is shallow.
Imports System.Drawing

Public Class TriggerItem
    Implements ICloneable


#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TriggerItem
        Return DirectCast(Clone, TriggerItem)
    End Function

#End Region

    Public Property Id As String = String.Empty
    Public Property Description As String

    Public Property TriggerType As TriggerClass.TriggerT
    Public Property TimeTriggerType As TimeClass.TimeTriggerT
    Public Property EventTriggerType As EventClass.EventTy

    Public Function GetTriggerSpecialImage() As Image
        Select Case TriggerType
            Case AlraLor.TriggerClass.TriggerT.TimeType
                ' Time kinds other than Custom and Interval leave this Select without returning,
                ' so they get the default image at the end.
                Select Case TimeTriggerType
                    Case TimeClass.TimeTriggerT.Custom
                        Return My.Resources.TriggerCustom
                    Case TimeClass.TimeTriggerT.Interval
                        Return My.Resources.TriggerInterval
                End Select
            Case AlraLor.TriggerClass.TriggerT.EventType
                Return AlraLor.TriggerClass.GetEventTriggerImage(EventTriggerType)
        End Select
        ' Reached by any trigger kind other than time or event, and by unmatched time kinds.
        Return My.Resources.TriggerAlraLor
    End Function

End Class
