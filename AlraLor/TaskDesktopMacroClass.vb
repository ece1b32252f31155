''' <summary>
''' Stores a recorded desktop macro as an ordered list of command objects, plus playback options
''' such as speed and whether to show the playback window. Because the list holds several Command
''' subtypes, attributes map each subtype to its own XML element for XmlSerializer. Duration is kept
''' as a TimeSpan and exposed to XML through a string property. Clone copies the options field by
''' field, then rebuilds the command list from clones of each command, so edits to a copy's commands
''' do not reach the source.
''' </summary>
<Serializable()> _
Public Class TaskDesktopMacroClass
    Implements ICloneable
    Private _Commands As New List(Of Command)
    ''' <summary>
    ''' XmlSerializer writes and reads only the listed subtypes, and a command of any other type in
    ''' the list makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlArray(elementname:="Commands"), _
    System.Xml.Serialization.XmlArrayItem(GetType(MouseClick), elementname:="MouseClick"), _
    System.Xml.Serialization.XmlArrayItem(GetType(MouseMove), elementname:="MouseMove"), _
    System.Xml.Serialization.XmlArrayItem(GetType(Delay), elementname:="Delay"), _
    System.Xml.Serialization.XmlArrayItem(GetType(KeyStrokes), elementname:="KeyStrokes")> _
    Public Property Commands() As List(Of Command)
        Get
            Return _Commands
        End Get
        Set(ByVal value As List(Of Command))
            _Commands = value
        End Set
    End Property
    Private _Speed As MacroSpeed = MacroSpeed.Normal
    Public Property Speed() As MacroSpeed
        Get
            Return _Speed
        End Get
        Set(ByVal value As MacroSpeed)
            _Speed = value
        End Set
    End Property
    Private _SuppressMessageBoxes As Boolean = True
    Public Property SuppressMessageBoxes() As Boolean
        Get
            Return _SuppressMessageBoxes
        End Get
        Set(ByVal value As Boolean)
            _SuppressMessageBoxes = value
        End Set
    End Property
    Private _AbortIfWindowNotFound As Boolean = True
    Public Property AbortIfWindowNotFound() As Boolean
        Get
            Return _AbortIfWindowNotFound
        End Get
        Set(ByVal value As Boolean)
            _AbortIfWindowNotFound = value
        End Set
    End Property
    Private _ShowPlayBackWindow As Boolean = True
    Public Property ShowPlayBackWindow() As Boolean
        Get
            Return _ShowPlayBackWindow
        End Get
        Set(ByVal value As Boolean)
            _ShowPlayBackWindow = value
        End Set
    End Property
    Private _ShowRecordStopDialog As Boolean = True
    Public Property ShowRecordStopDialog() As Boolean
        Get
            Return _ShowRecordStopDialog
        End Get
        Set(ByVal value As Boolean)
            _ShowRecordStopDialog = value
        End Set
    End Property
    Public Enum MacroStatus
        None
        Playing
        Paused
    End Enum

    Public Enum MacroSpeed
        Normal
        High
        Ultra
    End Enum
    ''' <summary>
    ''' Excluded from XML because XmlSerializer does not write a TimeSpan's value; XMLDuration
    ''' carries it instead.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Duration As TimeSpan

    ''' <summary>
    ''' Round-trips through TimeSpan text: for example, 90 seconds becomes 00:01:30 and parses back
    ''' to the same span, while text that TimeSpan.Parse cannot read throws a FormatException from
    ''' the setter.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("Duration")> _
    Public Property XMLDuration() As String
        Get
            Return Duration.ToString
        End Get
        Set(ByVal value As String)
            Duration = TimeSpan.Parse(value)
        End Set
    End Property
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Copy As TaskDesktopMacroClass = Me.MemberwiseClone()
        'Commands
        Copy._Commands = New List(Of Command)
        For Each listitem As Command In Me._Commands
            Copy._Commands.Add(CType(listitem.Clone, Command))
        Next
        Return Copy
    End Function
End Class
