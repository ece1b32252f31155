''' <summary>
''' Cloneable directory task for reading group members, using only the inherited credential and
''' parent path; Clone makes a memberwise copy.
''' </summary>
<Serializable()> _
Public Class TaskADGetGroupMembersClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADGetGroupMembersClass
        Return CType(Clone(), TaskADGetGroupMembersClass)
    End Function

End Class
