''' <summary>
''' Event Log read output settings
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class TaskEventLogReadOutputClass
    Implements System.ICloneable
    ''' <summary>
    ''' Members are numbered from 0 in declaration order, from InstanceID as 0 to TimeGenerated as
    ''' 8. Inserting or reordering them changes what stored numbers mean.
    ''' </summary>
    Public Enum EventLogOutputT
        InstanceID
        EventID
        CategoryID
        Category
        Source
        EntryType
        Message
        Username
        TimeGenerated
    End Enum
    ''' <summary>
    ''' Output type
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EventLogReadOutputT
        XML
        StringValues
    End Enum
    Private typOutputType As EventLogReadOutputT = EventLogReadOutputT.StringValues
    ''' <summary>
    ''' Output type
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OutputType() As EventLogReadOutputT
        Get
            Return typOutputType
        End Get
        Set(ByVal value As EventLogReadOutputT)
            typOutputType = value
        End Set
    End Property

    ''' <summary>
    ''' The event log columns that will be present in the output
    ''' </summary>
    ''' <remarks></remarks>
    Private lstOutputFields As List(Of EventLogOutputT) = New List(Of EventLogOutputT)
    ''' <summary>
    ''' The event log columns that will be present in the output
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OutputFields() As List(Of EventLogOutputT)
        Get
            ' Starts empty, so no column is selected until one is added. Order and duplicates are
            ' kept as given, because the list does no checking.
            Return lstOutputFields
        End Get
        Set(ByVal value As List(Of EventLogOutputT))
            lstOutputFields = value
        End Set
    End Property

    ''' <summary>
    ''' Used for string values output. What character to seperate the values with.
    ''' </summary>
    ''' <remarks></remarks>
    Private typFieldSeparatorChar As TaskSQLOutputSettingsClass.FieldSeparatorCharT = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Tab
    ''' <summary>
    ''' Used for string values output. What character to separate values by.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FieldSeparatorChar() As TaskSQLOutputSettingsClass.FieldSeparatorCharT
        Get
            ' The separator defaults to Tab and the line break to CrLf.
            Return typFieldSeparatorChar
        End Get
        Set(ByVal value As TaskSQLOutputSettingsClass.FieldSeparatorCharT)
            typFieldSeparatorChar = value
        End Set
    End Property

    ''' <summary>
    ''' Used for string values output. Text qualifier character.
    ''' </summary>
    ''' <remarks></remarks>
    Private strTextQualifierChar As String = String.Empty
    ''' <summary>
    ''' Used for string values output. Text qualifier character.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property TextQualifierChar() As String
        Get
            ' Empty by default, meaning no qualifier character is set.
            Return strTextQualifierChar
        End Get
        Set(ByVal value As String)
            strTextQualifierChar = value
        End Set
    End Property

    ''' <summary>
    ''' Used for string values output. What character to separate events by.
    ''' </summary>
    ''' <remarks></remarks>
    Private typNewLineChar As TaskSQLOutputSettingsClass.NewLineCharT = TaskSQLOutputSettingsClass.NewLineCharT.CrLf
    ''' <summary>
    ''' Used for string values output. What character to separate events by.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NewLineChar() As TaskSQLOutputSettingsClass.NewLineCharT
        Get
            Return typNewLineChar
        End Get
        Set(ByVal value As TaskSQLOutputSettingsClass.NewLineCharT)
            typNewLineChar = value
        End Set
    End Property

    ''' <summary>
    ''' Limit top X rows
    ''' </summary>
    ''' <remarks></remarks>
    Private bolLimitTopRowCount As Boolean = False
    ''' <summary>
    ''' Limit top X rows
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LimitTopRowCount() As Boolean
        Get
            Return bolLimitTopRowCount
        End Get
        Set(ByVal value As Boolean)
            bolLimitTopRowCount = value
        End Set
    End Property

    ''' <summary>
    ''' The value of limiting top X rows
    ''' </summary>
    ''' <remarks></remarks>
    Private strLimitTopRowCountValue As String = "1"
    ''' <summary>
    ''' The value of limiting top X rows
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LimitTopRowCountValue() As String
        Get
            ' Stored as text with a default of "1" and not validated here. Whoever reads it must
            ' convert it to a number and handle text that is not one.
            Return strLimitTopRowCountValue
        End Get
        Set(ByVal value As String)
            strLimitTopRowCountValue = value
        End Set
    End Property

    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        ' MemberwiseClone alone would share the OutputFields list between the clone and the
        ' original.
        Dim obj As TaskEventLogReadOutputClass = CType(MemberwiseClone(), TaskEventLogReadOutputClass)
        Dim NewOutputs As New List(Of EventLogOutputT)
        ' The elements are enum values, so copying them into a new list gives the clone a fully
        ' separate list. If OutputFields was set to Nothing, this loop throws a
        ' NullReferenceException.
        For Each fld As EventLogOutputT In obj.OutputFields
            NewOutputs.Add(fld)
        Next
        obj.OutputFields = NewOutputs
        Return obj
    End Function

    Public Function CloneType() As TaskEventLogReadOutputClass
        Return CType(Me.Clone, TaskEventLogReadOutputClass)
    End Function
End Class
