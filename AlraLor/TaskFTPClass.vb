''' <summary>
''' FTP and SFTP transmission settings.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class TaskFTPClass
    Implements ICloneable
    ''' <summary>
    ''' Each class can be assigned an unique Id.
    ''' </summary>
    ''' <remarks></remarks>
    Private _Id As String = Guid.NewGuid.ToString()
    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal value As String)
            _Id = value
        End Set
    End Property

    ''' <summary>
    ''' Returns one above the largest Order among FTPCommands; for example, orders 2 and 5 give 6,
    ''' and an empty list, or orders all at or below 0, give 1.
    ''' </summary>
    Public Function FindFTPCommandOrder() As Integer
        Dim HighestOrder As Integer = 0
        For Each FTPC As FTPCommandClass In FTPCommands
            If FTPC.Order > HighestOrder Then
                HighestOrder = FTPC.Order
            End If
        Next
        Return HighestOrder + 1
    End Function
    Public FTPCommands As New List(Of FTPCommandClass)

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Copy As New TaskFTPClass
        Copy = MyBase.MemberwiseClone()
        Dim Commands As New List(Of FTPCommandClass)
        ' Each command is copied through its own Clone into a new list, while Id is copied
        ' unchanged, so the clone keeps the source's Id.
        For Each Item As FTPCommandClass In FTPCommands
            Commands.Add(Item.Clone)
        Next
        Copy.FTPCommands = Commands
        Return Copy
    End Function
End Class
