' Holds lists of downloaded and uploaded file names, each paired with a read-only count computed
' from its list on every read.
Imports System
Imports System.Collections.Generic

Public Class TaskFTPResultClass
    Public ReadOnly Property NoDownloadedFiles As Integer
        Get
            Return lstDownloadedFiles.Count
        End Get
    End Property
    ''' <summary>
    ''' The getters return the stored list itself, so additions made through them change the counts
    ''' directly, and a list assigned through the setter replaces the one counted.
    ''' </summary>
    Private lstDownloadedFiles As New List(Of String)
    Public Property DownloadedFiles() As List(Of String)
        Get
            Return lstDownloadedFiles
        End Get
        Set(ByVal value As List(Of String))
            lstDownloadedFiles = value
        End Set
    End Property

    Public ReadOnly Property NoUploadedFiles As Integer
        Get
            Return lstUploadedFiles.Count
        End Get
    End Property
    Private lstUploadedFiles As New List(Of String)
    Public Property UploadedFiles() As List(Of String)
        Get
            Return lstUploadedFiles
        End Get
        Set(ByVal value As List(Of String))
            lstUploadedFiles = value
        End Set
    End Property
End Class
