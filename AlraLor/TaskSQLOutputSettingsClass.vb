' Describes how query results are written as delimited text: whether a header row of column names
' is included, which field separator and line ending to use, and an optional text qualifier.
' GetFieldSeparatorAsString turns the separator choice into the characters to write, while the
' line-ending choice has no such conversion here. Clone is a MemberwiseClone.
Imports System.Xml.Serialization

<Serializable()> _
Public Class TaskSQLOutputSettingsClass
    Implements ICloneable

    ''' <summary>
    ''' Each member has an explicit number, so reordering the list would not change the value stored
    ''' for it.
    ''' </summary>
    Enum FieldSeparatorCharT
        Colon = 0
        Semicolon = 1
        Comma = 2
        Pipe = 3
        Tab = 4
        Blankspace = 5
        CrLf = 6
    End Enum

    Enum NewLineCharT
        Cr = 0
        CrLf = 1
        Lf = 2
    End Enum

    Private _IncludeColumnNames As Boolean
    Private _FieldSeparatorChar As FieldSeparatorCharT = FieldSeparatorCharT.Tab
    ''' <summary>
    ''' Empty by default; as a String it is not limited to one character.
    ''' </summary>
    Private _TextQualifierChar As String = String.Empty
    Private _NewLineChar As NewLineCharT = NewLineCharT.CrLf

    Public Property IncludeColumnNames() As Boolean
        Get
            Return _IncludeColumnNames
        End Get
        Set(ByVal Value As Boolean)
            _IncludeColumnNames = Value
        End Set
    End Property

    Public Property FieldSeparatorChar() As FieldSeparatorCharT
        Get
            Return _FieldSeparatorChar
        End Get
        Set(ByVal Value As FieldSeparatorCharT)
            _FieldSeparatorChar = Value
        End Set
    End Property

    Public Property TextQualifierChar() As String
        Get
            Return _TextQualifierChar
        End Get
        Set(ByVal Value As String)
            _TextQualifierChar = Value
        End Set
    End Property

    Public Property NewLineChar() As NewLineCharT
        Get
            Return _NewLineChar
        End Get
        Set(ByVal Value As NewLineCharT)
            _NewLineChar = Value
        End Set
    End Property

    ''' <summary>
    ''' All fields are enums, Booleans or a string, so the copy is independent.
    ''' </summary>
    ''' <summary>
    ''' The characters that a field separator stands for, e.g. "," for Comma, and a carriage return
    ''' and a line feed for CrLf.
    ''' </summary>
    Public Shared Function GetFieldSeparatorAsString(ByVal separator As FieldSeparatorCharT) As String
        ' For example, Tab returns a single tab character and Blankspace returns a single space.
        Select Case separator
            Case FieldSeparatorCharT.Colon
                Return ":"
            Case FieldSeparatorCharT.Semicolon
                Return ";"
            Case FieldSeparatorCharT.Comma
                Return ","
            Case FieldSeparatorCharT.Pipe
                Return "|"
            Case FieldSeparatorCharT.Tab
                Return vbTab
            Case FieldSeparatorCharT.Blankspace
                Return " "
            ' Reached for CrLf and also for any number outside the enum, such as 9 cast to
            ' FieldSeparatorCharT, so the result is never empty.
            Case Else
                Return vbCrLf
        End Select
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
