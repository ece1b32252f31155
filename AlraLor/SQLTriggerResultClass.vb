''' <summary>
''' Holds one query result as Object; cloning is shallow, so the copy and the original share the
''' same result object.
''' </summary>
Public Class SQLTriggerResultClass
    Implements ICloneable

    Public Property QueryResult As Object

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As SQLTriggerResultClass
        Return DirectCast(Clone, SQLTriggerResultClass)
    End Function

#End Region

End Class
