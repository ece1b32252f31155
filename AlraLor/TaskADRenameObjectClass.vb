''' <summary>
''' Cloneable directory rename task holding the new name alongside the inherited credential and
''' parent path. Clone makes a memberwise copy whose string fields are independent of the original.
''' </summary>
<Serializable()> _
Public Class TaskADRenameObjectClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private newNameValue As String
    Public Property NewName() As String
        Get
            Return newNameValue
        End Get
        Set(ByVal value As String)
            newNameValue = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADRenameObjectClass
        Return CType(Clone(), TaskADRenameObjectClass)
    End Function

End Class
