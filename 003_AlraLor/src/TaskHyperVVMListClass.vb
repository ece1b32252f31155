Option Strict On

''' <summary>
''' VM list settings. StatusFilter is the only member added to the shared connection settings.
''' </summary>
Public Class TaskHyperVVMListClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Private lstStatusFilter As New List(Of HyperVStatusT)
    Public Property StatusFilter() As List(Of HyperVStatusT)
        Get
            Return lstStatusFilter
        End Get
        Set(ByVal value As List(Of HyperVStatusT))
            lstStatusFilter = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone leaves StatusFilter shared. The clone and the source use one list, so
    ''' adding a status to either adds it to both.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVVMListClass
        Return DirectCast(Me.Clone, TaskHyperVVMListClass)
    End Function
End Class
