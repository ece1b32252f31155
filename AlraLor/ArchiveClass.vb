' Describes the settings of archive compression and extraction jobs as serializable, cloneable
' objects. The compress settings default to a Zip archive at Normal compression, WinZipAES
' encryption at strength 256, and overwriting existing files. The decompress settings default to
' Zip, overwrite, and an empty file filter. Cloning the compress settings copies the item list, so
' each copy can change its items on its own, while cloning the decompress settings is a single
' memberwise copy.
Imports System.Collections.Generic

<Serializable()> _
Public Class TaskArchiveCompressClass
    Implements System.ICloneable

#Region "Properties"
    Private strArchivePath As String
    Public Property ArchivePath() As String
        Get
            Return strArchivePath
        End Get
        Set(ByVal value As String)
            strArchivePath = value
        End Set
    End Property

    Public CompressionLevel As TaskArchiveClass.CompressionLevelT = TaskArchiveClass.CompressionLevelT.Normal
    Public EncryptionMethod As TaskArchiveClass.EncryptionMethodT = TaskArchiveClass.EncryptionMethodT.WinZipAES

    ''' <summary>
    ''' Kept as raw bytes and Nothing until set; clones refer to the same array, so changing its
    ''' bytes in place affects every copy.
    ''' </summary>
    Private bytPassWord As Byte() = Nothing
    Public Property PassWord() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal value As Byte())
            bytPassWord = value
        End Set
    End Property

    Private intEncryptionStrength As Integer = 256
    Public Property EncryptionStrength() As Integer
        Get
            Return intEncryptionStrength
        End Get
        Set(ByVal value As Integer)
            intEncryptionStrength = value
        End Set
    End Property

    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Public ArchiveItems As List(Of ArchiveItemClass) = New List(Of ArchiveItemClass)
    Public ArchiveType As TaskArchiveClass.ArchiveT = TaskArchiveClass.ArchiveT.Zip

#End Region

    Public Shadows Function CloneType() As TaskArchiveCompressClass
        Return CType(Clone(), TaskArchiveCompressClass)
    End Function

    ''' <summary>
    ''' MemberwiseClone first copies every field, including the password array reference. The item
    ''' list is then replaced by a new list holding each item's Clone result, so adding or removing
    ''' items on the copy leaves the original's list untouched.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim obj As New TaskArchiveCompressClass
        obj = Me.MemberwiseClone
        ' Make a type safe copy
        Dim copyList As New List(Of ArchiveItemClass)
        For Each item As ArchiveItemClass In ArchiveItems
            copyList.Add(item.Clone)
        Next
        obj.ArchiveItems = copyList
        Return obj
    End Function

End Class

<Serializable()> _
Public Class TaskArchiveDecompressClass
    Implements System.ICloneable

#Region "Properties"
    Public ArchiveType As TaskArchiveClass.ArchiveT = TaskArchiveClass.ArchiveT.Zip
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite

    Private objFileFilter As New FileFilterClass
    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    Private strExtractPath As String
    Public Property ExtractPath() As String
        Get
            Return strExtractPath
        End Get
        Set(ByVal value As String)
            strExtractPath = value
        End Set
    End Property

    Private bytPassWord As Byte() = Nothing
    Public Property PassWord() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal value As Byte())
            bytPassWord = value
        End Set
    End Property

#End Region

    Public Shadows Function CloneType() As TaskArchiveDecompressClass
        Return CType(Clone(), TaskArchiveDecompressClass)
    End Function

    ''' <summary>
    ''' This is a memberwise copy only: the FileFilter object and the password array stay shared
    ''' with the original, so changing the filter through one object changes it for both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
