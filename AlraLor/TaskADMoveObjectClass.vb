''' <summary>
''' Cloneable directory move task holding a destination path alongside the inherited credential and
''' parent path. Clone makes a memberwise copy, which fully separates these string fields.
''' </summary>
<Serializable()> _
Public Class TaskADMoveObjectClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private destinationPathValue As String
    Public Property DestinationPath() As String
        Get
            Return destinationPathValue
        End Get
        Set(ByVal value As String)
            destinationPathValue = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADMoveObjectClass
        Return CType(Clone(), TaskADMoveObjectClass)
    End Function

End Class
