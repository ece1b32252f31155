' Stores how a loop repeats: its kind (For, While or For each), a comparison type and a value
' type, two values X and Y, and the column, field separator, text qualifier and line ending used
' for For each input. It also carries a WaitClass and an iteration cap. LoopContextClass reads
' FieldSeparatorChar and TextQualifierChar from this object when it splits lines. Clone is
' shallow, so a clone shares its Wait object with the original.
Imports AlraLor.JobLoopSettingsClass
<Serializable()> _
Public Class LoopSettingsClass
    Implements ICloneable

    Enum LoopT
        ForLoop
        WhileLoop
        ForEachLoop
    End Enum

    Private typLoopType As LoopT = LoopT.ForLoop
    Private typConditionCheckType As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal
    ''' <summary>
    ''' ValueX and ValueY stay strings whatever this TypeCode says; nothing in this class converts
    ''' them.
    ''' </summary>
    Private typType As TypeCode = TypeCode.String
    Private strValueX As String = "1"
    Private strValueY As String = "3"
    ''' <summary>
    ''' A plain integer with no range check here.
    ''' </summary>
    Private intForEachColumn As Integer = 0
    Private typFieldSeparatorChar As TaskSQLOutputSettingsClass.FieldSeparatorCharT = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Tab
    ''' <summary>
    ''' Empty by default, which makes GetColumnFromYLine skip qualifier removal.
    ''' </summary>
    Private strTextQualifierChar As String = String.Empty
    Private typNewLineChar As TaskSQLOutputSettingsClass.NewLineCharT = TaskSQLOutputSettingsClass.NewLineCharT.CrLf
    ''' <summary>
    ''' Each instance created with New gets its own WaitClass; only Clone makes two settings objects
    ''' share one.
    ''' </summary>
    Private typWait As New WaitClass
    ''' <summary>
    ''' The default cap is 1000; the setter accepts any integer, including zero or negative values.
    ''' </summary>
    Private intMaxIterations As Integer = 1000


    Public Property LoopType() As LoopT
        Get
            Return typLoopType
        End Get
        Set(value As LoopT)
            typLoopType = Value
        End Set
    End Property


    Public Property ConditionCheckType() As ConditionClass.ConditionCheckT
        Get
            Return typConditionCheckType
        End Get
        Set(value As ConditionClass.ConditionCheckT)
            typConditionCheckType = Value
        End Set
    End Property


    Public Property ValueType() As TypeCode
        Get
            Return typType
        End Get
        Set(value As TypeCode)
            typType = Value
        End Set
    End Property


    Public Property ValueX() As String
        Get
            Return strValueX
        End Get
        Set(value As String)
            strValueX = Value
        End Set
    End Property


    Public Property ValueY() As String
        Get
            Return strValueY
        End Get
        Set(value As String)
            strValueY = Value
        End Set
    End Property

    Public Property ForEachColumn() As Integer
        Get
            Return intForEachColumn
        End Get
        Set(value As Integer)
            intForEachColumn = Value
        End Set
    End Property

    Public Property FieldSeparatorChar() As TaskSQLOutputSettingsClass.FieldSeparatorCharT
        Get
            Return typFieldSeparatorChar
        End Get
        Set(value As TaskSQLOutputSettingsClass.FieldSeparatorCharT)
            typFieldSeparatorChar = Value
        End Set
    End Property

    Public Property TextQualifierChar() As String
        Get
            Return strTextQualifierChar
        End Get
        Set(value As String)
            strTextQualifierChar = Value
        End Set
    End Property

    Public Property NewLineChar() As TaskSQLOutputSettingsClass.NewLineCharT
        Get
            Return typNewLineChar
        End Get
        Set(value As TaskSQLOutputSettingsClass.NewLineCharT)
            typNewLineChar = Value
        End Set
    End Property


    Public Property Wait() As WaitClass
        Get
            Return typWait
        End Get
        Set(value As WaitClass)
            typWait = Value
        End Set
    End Property


    Public Property MaxIterations() As Integer
        Get
            Return intMaxIterations
        End Get
        Set(value As Integer)
            intMaxIterations = Value
        End Set
    End Property

#Region "Clone"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As LoopSettingsClass
        Return DirectCast(Me.Clone(), LoopSettingsClass)
    End Function

#End Region

End Class
