''' <summary>
''' Describes one loop in a job: an Id, a display name, the ids of the tasks where the loop starts
''' and ends, and a LoopSettingsClass holding the loop's rules. The Id field initialiser runs per
''' instance, so each new object gets its own GUID string. GetLoopConnectorPosition compares a task
''' id with the start and end ids to place that task in the loop. Clone is a memberwise copy, so a
''' clone keeps the same Id and shares the same LoopSettings object with the original.
''' </summary>
<Serializable()> _
Public Class JobLoopSettingsClass
    Implements ICloneable

#Region "Supporting Classes"

    Enum ConnectorPosition
        Start
        Middle
        [End]
        StartAndEnd
    End Enum

#End Region

#Region "Declarations"

    Private strId As String = Guid.NewGuid.ToString
    Private strName As String = "Loop x"
    Private strStartTaskId As String = String.Empty
    Private strEndTaskId As String = String.Empty
    Private typLoopSettings As New LoopSettingsClass

#End Region

#Region "Properties"

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(value As String)
            strID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(value As String)
            strName = Value
        End Set
    End Property

    Public Property StartTaskId() As String
        Get
            Return strStartTaskId
        End Get
        Set(value As String)
            strStartTaskId = Value
        End Set
    End Property

    Public Property EndTaskId() As String
        Get
            Return strEndTaskId
        End Get
        Set(value As String)
            strEndTaskId = Value
        End Set
    End Property

    Public Property LoopSettings() As LoopSettingsClass
        Get
            Return typLoopSettings
        End Get
        Set(value As LoopSettingsClass)
            typLoopSettings = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    Public Function GetLoopConnectorPosition(strTaskId As String) As ConnectorPosition
        ' This test runs first, so when the start and end ids are equal the answer is StartAndEnd
        ' whatever task id is passed. Otherwise, with start "A" and end "B", task "A" gives Start,
        ' "B" gives End and any other id, such as "C", gives Middle.
        If Me.StartTaskId = Me.EndTaskId Then
            Return ConnectorPosition.StartAndEnd
        ElseIf Me.StartTaskId = strTaskId Then
            Return ConnectorPosition.Start
        ElseIf EndTaskId = strTaskId Then
            Return ConnectorPosition.[End]
        Else
            Return ConnectorPosition.Middle
        End If
    End Function

#End Region

#Region "Clone"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As JobLoopSettingsClass
        Return DirectCast(Me.Clone(), JobLoopSettingsClass)
    End Function

#End Region

End Class
