''' <summary>
''' Holds one file-system right paired with an access-control type; the two-argument constructor
''' sets both public fields, and CloneType returns the shallow MemberwiseClone copy from Clone cast
''' back to this type.
''' </summary>
Public Class PermissionRuleClass
    Implements System.ICloneable
    Sub New()

    End Sub
    Sub New(ByVal right As TaskFileCommonClass.FileSystemRightsT, ByVal type As TaskFileCommonClass.AccessControlT)
        AccessRight = right
        AccessType = type
    End Sub
    Public AccessRight As TaskFileCommonClass.FileSystemRightsT
    Public AccessType As TaskFileCommonClass.AccessControlT
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As PermissionRuleClass
        Return CType(Me.Clone, PermissionRuleClass)
    End Function
End Class
