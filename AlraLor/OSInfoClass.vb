''' <summary>
''' Plain property bag describing an operating system: version parts, build, revision, caption,
''' service pack numbers, suite and product type codes, and an SMIndex. Both architecture properties
''' default to 32, so they read 32 until a caller assigns another value, while every other number
''' starts at zero and Caption at Nothing.
''' </summary>
Public Class OSInfoClass
    Public Property PlatformId() As Int32
    Public Property VersionMajor() As Int32
    Public Property VersionMinor() As Int32
    Public Property VersionMajorRevision() As Int32
    Public Property VersionMinorRevision() As Int32
    Public Property Build() As Int32
    Public Property Revision() As Int32
    Public Property Caption() As String
    Public Property ServicePackMajor() As Int32
    Public Property ServicePackMinor() As Int32
    Public Property ApplicationArchitecture() As Int32 = 32
    Public Property OSArchitecture() As Int32 = 32
    Public Property SuiteMask() As Int32
    Public Property ProductType() As Int32
    Public Property ProductTypeV2() As Int32
    Public Property SMIndex() As Integer
End Class
