' Collects two string lists of copied files, source paths and destination paths, and reports a
' count derived from the source list.
Imports System
Imports System.Collections.Generic

Public Class TaskCopyFilesResultClass
    ''' <summary>
    ''' Counted from the source list alone, so adding only to CopiedFilesDestination leaves this at
    ''' zero.
    ''' </summary>
    Public ReadOnly Property NoCopiedFiles As Integer
        Get
            Return lstCopiedFilesSource.Count
        End Get
    End Property

    Private lstCopiedFilesSource As New List(Of String)
    ''' <summary>
    ''' The getter hands out the live list, so callers add to it in place.
    ''' </summary>
    Public Property CopiedFilesSource() As List(Of String)
        Get
            Return lstCopiedFilesSource
        End Get
        Set(ByVal value As List(Of String))
            lstCopiedFilesSource = value
        End Set
    End Property

    Private lstCopiedFilesDestination As New List(Of String)
    Public Property CopiedFilesDestination() As List(Of String)
        Get
            Return lstCopiedFilesDestination
        End Get
        Set(ByVal value As List(Of String))
            lstCopiedFilesDestination = value
        End Set
    End Property
End Class
