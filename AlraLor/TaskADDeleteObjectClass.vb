''' <summary>
''' Cloneable directory delete task that adds nothing to the inherited credential and parent path;
''' cloning is a memberwise copy.
''' </summary>
<Serializable()> _
Public Class TaskADDeleteObjectClass
    Inherits TaskADCommonClass
    Implements ICloneable

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADDeleteObjectClass
        Return CType(Clone(), TaskADDeleteObjectClass)
    End Function


End Class
