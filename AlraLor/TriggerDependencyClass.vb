''' <summary>
''' Describes a dependency on a set of triggers, stored as a list of id strings, plus a wait rule:
''' Infinite, or a SpecifiedTime made of hours, minutes and seconds, with a sliding flag. Each new
''' instance gets a fresh GUID string as its Id. Clone copies every field and then swaps the trigger
''' list for the result of JobClass.CloneList, so the copy does not keep the list reference
''' MemberwiseClone copied.
''' </summary>
<Serializable()> _
Public Class TriggerDependencyClass

    Implements ICloneable

#Region "Enums"
    Public Enum TriggerWaitT
        SpecifiedTime
        Infinite
    End Enum
#End Region
#Region "Properties"
    Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property
    ''' <summary>
    ''' A new GUID is created for each constructed object. Clones keep the original's Id, because
    ''' MemberwiseClone copies the string.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    Property TriggerList() As List(Of String)
        Get
            Return lstTriggerList
        End Get
        Set(ByVal value As List(Of String))
            lstTriggerList = value
        End Set
    End Property
    Private lstTriggerList As New List(Of String)
    Property TriggerWaitType() As TriggerWaitT
        Get
            Return typTriggerWaitType
        End Get
        Set(ByVal value As TriggerWaitT)
            typTriggerWaitType = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Infinite. The wait fields below start at 1 hour, 0 minutes and 0 seconds, and none
    ''' of them is range-checked.
    ''' </summary>
    Private typTriggerWaitType As TriggerWaitT = TriggerWaitT.Infinite
    Property WaitHours() As Integer
        Get
            Return intWaitHours
        End Get
        Set(ByVal value As Integer)
            intWaitHours = value
        End Set
    End Property
    Private intWaitHours As Integer = 1
    Property WaitMinutes() As Integer
        Get
            Return intWaitMinutes
        End Get
        Set(ByVal value As Integer)
            intWaitMinutes = value
        End Set
    End Property
    Private intWaitMinutes As Integer = 0
    Property WaitSeconds() As Integer
        Get
            Return intWaitSeconds
        End Get
        Set(ByVal value As Integer)
            intWaitSeconds = value
        End Set
    End Property
    Private intWaitSeconds As Integer = 0
    Property UseSlidingWait() As Boolean
        Get
            Return bolUseSlidingWait
        End Get
        Set(ByVal value As Boolean)
            bolUseSlidingWait = value
        End Set
    End Property
    ''' <summary>
    ''' Sliding wait is on by default.
    ''' </summary>
    Private bolUseSlidingWait As Boolean = True
#End Region
#Region "ICloneable Functions"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim rtn As TriggerDependencyClass = Me.MemberwiseClone
        ' Needed after MemberwiseClone: without it, the clone and the original would share one
        ' List, and adding a trigger id to one would show in both.
        rtn.TriggerList = JobClass.CloneList(rtn.TriggerList)
        Return rtn
    End Function
    Public Function CloneType() As TriggerDependencyClass
        Return CType(Me.Clone, TriggerDependencyClass)
    End Function
#End Region
End Class
