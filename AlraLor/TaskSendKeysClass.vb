' Stores how to find a target window and which keys to send to it. SendKeysType chooses whether
' the window is located by process image name or by application title, as the enum's descriptions
' state. AppName, ClassName, ProcessName, Keys and CaseSensitive hold the lookup values and the
' keys to send. Clone returns a shallow copy.
Imports System.ComponentModel

<Serializable()> _
Public Class TaskSendKeysClass
    Implements ICloneable

#Region "Enumerators"
    Public Enum SendKeysT
        ''' <summary>
        ''' The members take the values 0 and 1 in this order, yet the field default is
        ''' ApplicationTitle rather than the first member.
        ''' </summary>
        <Description("Tries to find the window name from the process image name")> ProcessName
        <Description("Tries to find the window through the application title")> ApplicationTitle
    End Enum
#End Region

#Region "Fields"
    Private _sendKeysType As SendKeysT = SendKeysT.ApplicationTitle
    ''' <summary>
    ''' Every lookup string, and Keys, starts as Nothing, so a consumer sees Nothing rather than
    ''' empty text until each one is set.
    ''' </summary>
    Private _appName As String
    Private _className As String
    Private _processName As String
    Private _keys As String
    Private _caseSensitive As Boolean
#End Region

#Region "Properties"
    Public Property SendKeysType() As SendKeysT
        Get
            Return _sendKeysType
        End Get
        Set(ByVal value As SendKeysT)
            _sendKeysType = value
        End Set
    End Property

    Public Property AppName() As String
        Get
            Return _appName
        End Get
        Set(ByVal value As String)
            _appName = value
        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return _className
        End Get
        Set(ByVal value As String)
            _className = value
        End Set
    End Property

    Public Property ProcessName() As String
        Get
            Return _processName
        End Get
        Set(ByVal value As String)
            _processName = value
        End Set
    End Property

    Public Property Keys() As String
        Get
            Return _keys
        End Get
        Set(ByVal value As String)
            _keys = value
        End Set
    End Property

    Public Property CaseSensitive() As Boolean
        Get
            Return _caseSensitive
        End Get
        Set(ByVal value As Boolean)
            _caseSensitive = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The fields are strings, a Boolean and an enum, so nothing mutable is shared between the
        ' copies.
        Return Me.MemberwiseClone
    End Function

End Class
