' Stores the settings of a SQL task: a connection string held as bytes, a command with its type
' and timeout, a credential, a driver choice, parameters and the output format. There is no logic
' beyond property access and a shallow Clone. A new instance starts with a Text command, a zero
' timeout, the OLEDB driver, an empty parameter list and its own output settings object.
Imports System.Xml.Serialization

''' <summary>
''' XmlInclude registers SQLParameterClass with XmlSerializer, so the items of Parameters can be
''' written and read back when this class is serialized as XML.
''' </summary>
<Serializable(), XmlInclude(GetType(SQLParameterClass))> _
Public Class TaskSQLClass
    Implements ICloneable

    Private _ConnectionString As Byte()
    Private _CommandType As System.Data.CommandType = System.Data.CommandType.Text
    Private _Command As String
    Private _CommandTimeout As Integer = 0
    Private _Crypto As String = String.Empty
    Private _IsStoredProcedureJob As Boolean = False
    Private _Output As TaskSQLOutputSettingsClass = New TaskSQLOutputSettingsClass

    Public DriverManager As SQLParameterClass.DriverManagerT = SQLParameterClass.DriverManagerT.OLEDB
    Public Parameters As List(Of SQLParameterClass) = New List(Of SQLParameterClass)()

    Public Property ConnectionString() As Byte()
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As Byte())
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Credential reads and writes the _Crypto field, which starts as an empty string.
    ''' </summary>
    Public Property Credential() As String
        Get
            Return _Crypto
        End Get
        Set(ByVal Value As String)
            _Crypto = Value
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

    Public Property IsStoredProcedureJob() As Boolean
        Get
            Return _IsStoredProcedureJob
        End Get
        Set(ByVal Value As Boolean)
            _IsStoredProcedureJob = Value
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

    Public Property Output() As TaskSQLOutputSettingsClass
        Get
            Return _Output
        End Get
        Set(ByVal Value As TaskSQLOutputSettingsClass)
            _Output = Value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone is shallow: the copy shares the ConnectionString byte array, the Parameters
    ''' list and the Output object with the original, so changing any of them in place shows in
    ''' both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
