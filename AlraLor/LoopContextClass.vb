' Holds the running state of a loop while tasks execute: whether the current task belongs to a
' loop and is its first or last task, the loop's JobLoopSettingsClass, the current X and Y values,
' and a list of text lines with a cursor into it. GetXLine reads the line at the cursor.
' GetColumnFromYLine splits a chosen line using the separator and text qualifier from
' JobLoopSettings.LoopSettings, so that object must be present when it is called. Clone is
' shallow: the clone shares the line list and JobLoopSettings with the original.
Imports AlraLor.JobLoopSettingsClass

<Serializable()> _
Public Class LoopContextClass
    Implements ICloneable

    ''' <summary>
    ''' Field initialisers run before this body, so the Nothing given to typJobLoopSettings is
    ''' replaced here and a new context starts with its own settings object.
    ''' </summary>
    Sub New()
        Me.JobLoopSettings = New JobLoopSettingsClass
    End Sub

#Region "Declarations"

    Private bolBelongsToLoop As Boolean = False
    Private bolFirstTaskInLoop As Boolean = False
    Private bolLastTaskInLoop As Boolean = False
    Private typJobLoopSettings As JobLoopSettingsClass = Nothing
    Private bolCurrentValuesSet As Boolean = False
    ''' <summary>
    ''' The defaults "1" and "3" match the ValueX and ValueY defaults in LoopSettingsClass.
    ''' </summary>
    Private strCurrentValueX As String = "1"
    Private strCurrentValueY As String = "3"
    Private lstCurrentYLineList As New List(Of String)
    Private intCurrentYListPosition As Integer = 0
    Private bolCurrentYListPrepared As Boolean = False
    Private intIterations As Integer = 0

#End Region

#Region "Properties"

    Public Property BelongsToLoop() As Boolean
        Get
            Return bolBelongsToLoop
        End Get
        Set(value As Boolean)
            bolBelongsToLoop = Value
        End Set
    End Property

    Public Property FirstTaskInLoop() As Boolean
        Get
            Return bolFirstTaskInLoop
        End Get
        Set(value As Boolean)
            bolFirstTaskInLoop = Value
        End Set
    End Property

    Public Property LastTaskInLoop() As Boolean
        Get
            Return bolLastTaskInLoop
        End Get
        Set(value As Boolean)
            bolLastTaskInLoop = Value
        End Set
    End Property

    Public Property JobLoopSettings() As JobLoopSettingsClass
        Get
            Return typJobLoopSettings
        End Get
        Set(value As JobLoopSettingsClass)
            typJobLoopSettings = Value
        End Set
    End Property

    Public Property CurrentValuesSet() As Boolean
        Get
            Return bolCurrentValuesSet
        End Get
        Set(value As Boolean)
            bolCurrentValuesSet = Value
        End Set
    End Property

    Public Property CurrentValueX() As String
        Get
            Return strCurrentValueX
        End Get
        Set(value As String)
            strCurrentValueX = Value
        End Set
    End Property

    Public Property CurrentValueY() As String
        Get
            Return strCurrentValueY
        End Get
        Set(value As String)
            strCurrentValueY = Value
        End Set
    End Property

    Public Property CurrentYLineList() As List(Of String)
        Get
            Return lstCurrentYLineList
        End Get
        Set(value As List(Of String))
            lstCurrentYLineList = Value
        End Set
    End Property

    Public Function GetXLine() As String
        ' CurrentYListPosition is used as a zero-based index; a position outside the list makes
        ' the List indexer throw ArgumentOutOfRangeException.
        Return Me.CurrentYLineList(Me.CurrentYListPosition)
    End Function

    Public Function GetColumnFromYLine(intCol As Integer, intLine As Integer) As String
        Dim strLines() As String
        Dim strSeparator As String = TaskSQLOutputSettingsClass.GetFieldSeparatorAsString(Me.JobLoopSettings.LoopSettings.FieldSeparatorChar)
        ' Splitting on a character array treats each character of the separator string as its own
        ' delimiter, and adjacent separators give empty fields, so "a;;b" with ";" yields three
        ' fields.
        strLines = Me.CurrentYLineList(intLine).Split(strSeparator.ToCharArray)

        ' Columns are zero-based: for "a;b;c", intCol 1 gives "b", while intCol 3 reaches the Else
        ' branch, which returns a message string instead of throwing, so the caller receives that
        ' text as the value.
        If strLines.Length > intCol Then
            Dim strValue As String = strLines(intCol)

            If Me.JobLoopSettings.LoopSettings.TextQualifierChar <> String.Empty Then
                ' Every occurrence of the qualifier is removed, not only the enclosing pair; with
                ' a double-quote qualifier the field "x" becomes x.
                strValue = strValue.Replace(JobLoopSettings.LoopSettings.TextQualifierChar, String.Empty)
            End If

            Return strValue
        Else
            Return "Specified column number in For each does not exist. Number of columns: " & strLines.Length
        End If

    End Function

    Public Property CurrentYListPosition() As Integer
        Get
            Return intCurrentYListPosition
        End Get
        Set(value As Integer)
            intCurrentYListPosition = Value
        End Set
    End Property


    Public Property CurrentYListPrepared() As Boolean
        Get
            Return bolCurrentYListPrepared
        End Get
        Set(value As Boolean)
            bolCurrentYListPrepared = Value
        End Set
    End Property

    Public Property Iterations() As Integer
        Get
            Return intIterations
        End Get
        Set(value As Integer)
            intIterations = Value
        End Set
    End Property
#End Region

#Region "Clone"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As LoopContextClass
        Return DirectCast(Me.Clone(), LoopContextClass)
    End Function

#End Region

End Class
