' Settings for a checksum task: ChecksumAlgorithm picks the hash and FileFilter picks the files to
' process. Clone is a shallow MemberwiseClone, so reference-type fields are shared between
' original and copy, and CloneType casts its result back to this type.
Imports System.ComponentModel
''' <summary>
''' Get Checksum
''' </summary>
''' <remarks></remarks>
Public Class TaskGetChecksumClass
    Implements System.ICloneable
    ''' <summary>
    ''' Compare algorithm
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ChecksumAlgorithmT
        ''' <summary>
        ''' Members are numbered 0 to 5 in this order, and because the ChecksumAlgorithm field has
        ''' no initializer a new instance starts at 0, which is CRC; reordering members changes that
        ''' default. Each Description gives display text, here equal to the member name.
        ''' </summary>
        <Description("CRC")> CRC
        <Description("MD5")> MD5
        <Description("SHA1")> SHA1
        <Description("SHA256")> SHA256
        <Description("SHA384")> SHA384
        <Description("SHA512")> SHA512
    End Enum
    ''' <summary>
    ''' Compare algorithm
    ''' </summary>
    ''' <remarks></remarks>
    Private typChecksumAlgorithm As ChecksumAlgorithmT
    ''' <summary>
    ''' Compare algorithm
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ChecksumAlgorithm() As ChecksumAlgorithmT
        Get
            Return typChecksumAlgorithm
        End Get
        Set(ByVal value As ChecksumAlgorithmT)
            typChecksumAlgorithm = value
        End Set
    End Property
    ''' <summary>
    ''' File filter
    ''' </summary>
    ''' <remarks></remarks>
    Private objFileFilter As FileFilterClass = New FileFilterClass
        ''' <summary>
        ''' File filter
        ''' </summary>
        ''' <remarks></remarks>
    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskGetChecksumClass
        Return CType(Me.Clone, TaskGetChecksumClass)
    End Function
End Class
