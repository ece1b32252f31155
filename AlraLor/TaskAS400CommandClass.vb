''' <summary>
''' Holds a connection id and a command string and copies itself with MemberwiseClone; both fields
''' are strings, which cannot be changed in place, so a clone and its original share no editable
''' state.
''' </summary>
<Serializable()> _
Public Class TaskAS400CommandClass
    Implements ICloneable

    Private strConnectionId As String = ""
    Public Property ConnectionId() As String
        Get
            Return Me.strConnectionId
        End Get
        Set(ByVal value As String)
            Me.strConnectionId = value
        End Set
    End Property

    ''' <summary>
    ''' Starts with this template text rather than an empty string.
    ''' </summary>
    Private strCommand As String = "CALL PGM(programName) PARM(param1 param2)"
    Public Property Command As String
        Get
            Return Me.strCommand
        End Get
        Set(ByVal value As String)
            Me.strCommand = value
        End Set
    End Property

    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Dim objClonedObject As TaskAS400CommandClass = MemberwiseClone()
        Return objClonedObject
    End Function

    Public Function CloneType() As TaskAS400CommandClass
        Return CType(Me.Clone, TaskAS400CommandClass)
    End Function
End Class
