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
    ''' The clone gets its own StatusFilter list, so adding a status to either leaves the other
    ''' as it was.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim objClone As TaskHyperVVMListClass = DirectCast(MemberwiseClone(), TaskHyperVVMListClass)
        If lstStatusFilter IsNot Nothing Then objClone.lstStatusFilter = New List(Of HyperVStatusT)(lstStatusFilter)
        Return objClone
    End Function

    Public Function CloneType() As TaskHyperVVMListClass
        Return DirectCast(Me.Clone, TaskHyperVVMListClass)
    End Function
End Class
