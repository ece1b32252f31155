' Describes an SQL notification as serializable data. SQLNotificationClass holds the connection,
' command text, command type, timeout and driver choice, and its Parameters list holds
' SQLParameterClass entries. Each parameter keeps its name, its value as a string, a direction, a
' TypeCode, and one data-type field for each driver kind. Nothing here opens connections or runs
' commands; both classes only carry settings, and both can be written out as XML or by the
' runtime's binary serializer.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Xml.Serialization
<Serializable()>
Public Class SQLParameterClass

    Public Enum DriverManagerT
        ODBC
        OLEDB
        MSSQLClient
        TypeCode
    End Enum

    ''' <summary>
    ''' Every constructed parameter gets a fresh GUID string. The Id setter lets a stored Id replace
    ''' it, and CloneType keeps the same Id in the copy.
    ''' </summary>
    Private _Id As String = Guid.NewGuid().ToString()
    Private _Name As String
    Private _Value As String
    ''' <summary>
    ''' Defaults to ODBC, while SQLNotificationClass.DriverManager defaults to OLEDB.
    ''' </summary>
    Public DriverManager As DriverManagerT = DriverManagerT.ODBC
    Public ODBCDataType As System.Data.Odbc.OdbcType = OdbcType.BigInt
    Public OLEDBDataType As System.Data.OleDb.OleDbType = OleDbType.BigInt
    Public MSSQLDataType As System.Data.SqlDbType = SqlDbType.BigInt
    Public TypeCode As System.TypeCode = System.TypeCode.String
    Public Direction As ParameterDirection = ParameterDirection.Input

    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal Value As String)
            _Id = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(ByVal Value As String)
            _Value = Value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy is complete here, because the fields are strings and enums.
    ''' </summary>
    Public Function CloneType() As SQLParameterClass
        Return DirectCast(Me.MemberwiseClone(), SQLParameterClass)
    End Function
End Class

<Serializable(), XmlInclude(GetType(SQLParameterClass))>
Public Class SQLNotificationClass

    Public DriverManager As SQLParameterClass.DriverManagerT = SQLParameterClass.DriverManagerT.OLEDB
    ''' <summary>
    ''' Kept as raw bytes; this class does no conversion to or from text.
    ''' </summary>
    Private _ConnectionString As Byte()
    Private _CommandType As System.Data.CommandType = System.Data.CommandType.Text
    Private _Command As String
    Private _CommandTimeout As Integer = 0
    ''' <summary>
    ''' Parameters is an untyped ArrayList, so this attribute tells the XML serializer that its
    ''' items are SQLParameterClass.
    ''' </summary>
    <XmlArrayItem(GetType(SQLParameterClass))>
    Public Parameters As New ArrayList

    Public Property ConnectionString() As Byte()
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As Byte())
            _ConnectionString = Value
        End Set
    End Property
    Public Property CommandType() As System.Data.CommandType
        Get
            Return _CommandType
        End Get
        Set(ByVal Value As System.Data.CommandType)
            _CommandType = Value
        End Set
    End Property
    Public Property Command() As String
        Get
            Return _Command
        End Get
        Set(ByVal Value As String)
            _Command = Value
        End Set
    End Property
    Public Property CommandTimeout() As Integer
        Get
            Return _CommandTimeout
        End Get
        Set(ByVal Value As Integer)
            _CommandTimeout = Value
        End Set
    End Property
End Class
