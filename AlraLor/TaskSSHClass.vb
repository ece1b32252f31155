' Holds an SSH task: the id of a connection to use, a command mode and an ordered list of
' commands. FindCommandOrder gives the next free order number for a new command, and Clone copies
' the command list item by item.
Imports System.ComponentModel

<Serializable()> _
Public Class TaskSSHClass
    Implements ICloneable

    Enum SSHCommandT
        <Description("Sends the command over normal SSH channel")> SendText
        <Description("Sends the command over a SSH command channel")> SendCommand
    End Enum

    Private _ConnectionId As String = ""

    Public CommandType As SSHCommandT = SSHCommandT.SendCommand
    Public Commands As List(Of SSHCommandClass) = New List(Of SSHCommandClass)

    Public Property ConnectionId() As String
        Get
            Return _ConnectionId
        End Get
        Set(ByVal Value As String)
            _ConnectionId = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the highest Order plus one, counting from 0, so an empty list gives 1 and orders 3,
    ''' 1, 5 give 6; negative orders never raise the result.
    ''' </summary>
    Public Function FindCommandOrder() As Integer
        Dim oCommand As SSHCommandClass
        Dim iMaxOrder As Integer = 0

        For Each oCommand In Commands
            If oCommand.Order > iMaxOrder Then
                iMaxOrder = oCommand.Order
            End If

        Next

        Return iMaxOrder + 1
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim oSequence As New TaskSSHClass
        oSequence = MemberwiseClone()

        ' A new list of cloned commands replaces the one that MemberwiseClone shared, so editing
        ' the copy's commands leaves the original's untouched.
        Dim oList As New List(Of SSHCommandClass)
        Dim oPointer As SSHCommandClass
        For Each oPointer In Commands
            oList.Add(oPointer.Clone)
        Next

        oSequence.Commands = oList
        Return oSequence
    End Function


End Class
