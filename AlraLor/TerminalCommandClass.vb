''' <summary>
''' Describes one step sent to a terminal, either text to send or a command to execute, with an
''' identifier and a position. Instances sort by that position through CompareTo.
''' </summary>
<Serializable()> Public Class TerminalCommandClass
   Implements ICloneable, IComparable(Of TerminalCommandClass)

   Private typCommandType As TerminalCommandT
   Private strId As String
   Private intOrder As Integer
   Private strCommand As String

   Public Enum TerminalCommandT
      SendText
      ExecuteCommand
   End Enum

   ''' <summary>
   ''' A fresh GUID string identifies each command; Order is left at 0 and Command at Nothing.
   ''' </summary>
   Public Sub New()
      typCommandType = TerminalCommandT.SendText
      strId = Guid.NewGuid.ToString
   End Sub

   Public Property CommandType() As TerminalCommandT
      Get
         Return typCommandType
      End Get
      Set(ByVal value As TerminalCommandT)
         typCommandType = value
      End Set
   End Property

   Public Property Id() As String
      Get
         Return strId
      End Get
      Set(ByVal value As String)
         strId = value
      End Set
   End Property

   Public Property Order() As Integer
      Get
         Return intOrder
      End Get
      Set(ByVal value As Integer)
         intOrder = value
      End Set
   End Property

   Public Property Command() As String
      Get
         Return strCommand
      End Get
      Set(ByVal value As String)
         strCommand = value
      End Set
   End Property

   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TerminalCommandClass
      Return CType(Me.Clone, TerminalCommandClass)
   End Function

   ''' <summary>
   ''' Orders ascending by Order, so commands with orders 3, 1 and 2 sort as 1, 2, 3, and equal
   ''' orders compare as 0. other must not be Nothing, because its Order is read directly.
   ''' </summary>
   Public Function CompareTo(other As TerminalCommandClass) As Integer Implements System.IComparable(Of TerminalCommandClass).CompareTo
      Return Me.Order.CompareTo(other.Order)
   End Function

End Class
