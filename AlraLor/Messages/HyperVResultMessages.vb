' Plain data carriers for Hyper-V queries. Two result classes each pair a list of names with a
' success flag and an error text. Two request classes reuse the Hyper-V task settings types. The
' name lists start as empty lists rather than Nothing, so a caller can add to them without a null
' check. ErrorString starts as Nothing until it is set.
Option Strict On

Namespace Messages
    Public Class HyperVVMListsResultClass
        Private lstVMNames As New List(Of String)
        Public Property VMNames() As List(Of String)
            Get
                Return lstVMNames
            End Get
            Set(ByVal value As List(Of String))
                lstVMNames = value
            End Set
        End Property

        Private bolSuccess As Boolean
        Public Property Success() As Boolean
            Get
                Return bolSuccess
            End Get
            Set(ByVal value As Boolean)
                bolSuccess = value
            End Set
        End Property

        Private strErrorString As String
        Public Property ErrorString() As String
            Get
                Return strErrorString
            End Get
            Set(ByVal value As String)
                strErrorString = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds nothing to TaskHyperVVMListClass, so it carries the inherited host settings and status
    ''' filter under a distinct type.
    ''' </summary>
    Public Class HyperVVMListGetClass
        Inherits TaskHyperVVMListClass
    End Class



    Public Class HyperVSnaphotsResultClass
        Private lstSnapshotNames As New List(Of String)
        Public Property SnapshotNames() As List(Of String)
            Get
                Return lstSnapshotNames
            End Get
            Set(ByVal value As List(Of String))
                lstSnapshotNames = value
            End Set
        End Property

        Private bolSuccess As Boolean
        Public Property Success() As Boolean
            Get
                Return bolSuccess
            End Get
            Set(ByVal value As Boolean)
                bolSuccess = value
            End Set
        End Property

        Private strErrorString As String
        Public Property ErrorString() As String
            Get
                Return strErrorString
            End Get
            Set(ByVal value As String)
                strErrorString = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inherits the host, credential and scope settings and adds only the machine whose snapshots
    ''' are asked for.
    ''' </summary>
    Public Class HyperVSnapshotsGetClass
        Inherits TaskHyperVSharedClass

        Public Property VMName() As String = String.Empty
    End Class
End Namespace
