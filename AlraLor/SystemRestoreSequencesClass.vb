''' <summary>
''' One restore point as listed. Every field starts at its type's default, with Description as
''' Nothing.
''' </summary>
<Serializable()> Public Class SystemRestoreSequenceClass
#Region "Declarations"
    ''' <summary>
    ''' Setters in this class store values as given with no range or null checks, so any Integer,
    ''' including zero or negative, is kept as the sequence number.
    ''' </summary>
    Dim intSequenceNumber As Integer
    Dim strDescription As String
    ''' <summary>
    ''' Both enum fields take their types from TaskSystemRestoreSharedClass, and as value types they
    ''' can never be Nothing.
    ''' </summary>
    Dim typEventType As TaskSystemRestoreSharedClass.SystemRestoreEventT
    Dim typRestorePointType As TaskSystemRestoreSharedClass.RestorePointT
#End Region

    Public Property SequenceNumber() As Integer
        Get
            Return intSequenceNumber
        End Get
        Set(ByVal Value As Integer)
            intSequenceNumber = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property
    Public Property EventType() As TaskSystemRestoreSharedClass.SystemRestoreEventT
        Get
            Return typEventType
        End Get
        Set(ByVal Value As TaskSystemRestoreSharedClass.SystemRestoreEventT)
            typEventType = Value
        End Set
    End Property
    Public Property RestorePointType() As TaskSystemRestoreSharedClass.RestorePointT
        Get
            Return typRestorePointType
        End Get
        Set(ByVal Value As TaskSystemRestoreSharedClass.RestorePointT)
            typRestorePointType = Value
        End Set
    End Property
End Class

''' <summary>
''' The constructor starts Sequences as an empty list, but the setter accepts Nothing. Success
''' starts False and ErrorString Nothing.
''' </summary>
<Serializable()> Public Class SystemRestoreSequencesClass
    ''' <summary>
    ''' Because the list is created here, Sequences is never Nothing on a fresh instance, and
    ''' callers can call Add on it straight away.
    ''' </summary>
    Public Sub New()
        typSequences = New List(Of SystemRestoreSequenceClass)
    End Sub

#Region "Declarations"
    Dim typSequences As List(Of SystemRestoreSequenceClass)
    Dim bolSuccess As Boolean
    Dim strErrorString As String
#End Region

    ''' <summary>
    ''' The getter hands out the same list object this instance holds, so items added or removed
    ''' through it change this instance directly.
    ''' </summary>
    Public Property Sequences() As List(Of SystemRestoreSequenceClass)
        Get
            Return typSequences
        End Get
        Set(ByVal Value As List(Of SystemRestoreSequenceClass))
            ' Assigning replaces the stored reference; the old list is no longer reachable from
            ' this instance but is otherwise unchanged.
            typSequences = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here links Success to ErrorString, so any combination, such as True with a message
    ''' set, can be stored.
    ''' </summary>
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal Value As Boolean)
            bolSuccess = Value
        End Set
    End Property

    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(ByVal Value As String)
            strErrorString = Value
        End Set
    End Property

End Class

''' <summary>
''' Adds no members to TaskSystemRestoreSharedClass.
''' </summary>
<Serializable()> Public Class SystemRestoreSequencesGetClass
    Inherits TaskSystemRestoreSharedClass


End Class
