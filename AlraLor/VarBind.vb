''' <summary>
''' Pairs an ObjectID name with an Snmp syntax and a value that is always kept as text, whatever the
''' syntax. A new instance starts with the zero-dot-zero name, null syntax and an empty value. The
''' parameterless constructor and read/write properties suit XmlSerializer.
''' </summary>
<Serializable()> Public Class VarBind

    Private _name As New ObjectID()
    Private _syntax As Snmp.Syntaxes = Snmp.Syntaxes.TypeNull
    Private _value As String = String.Empty

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As ObjectID, ByVal syntax As Snmp.Syntaxes, ByVal value As String)
        Me._name = name
        Me._syntax = syntax
        Me._value = value
    End Sub

    Public Property Name() As ObjectID
        Get
            Return _name
        End Get
        Set(ByVal value As ObjectID)
            _name = value
        End Set
    End Property

    Public Property Syntax() As Snmp.Syntaxes
        Get
            Return _syntax
        End Get
        Set(ByVal value As Snmp.Syntaxes)
            _syntax = value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal value As String)
            _value = value
        End Set
    End Property


End Class
