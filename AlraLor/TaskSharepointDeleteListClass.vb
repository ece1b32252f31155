''' <summary>
''' Names a list by title on top of inherited shared settings; Clone is a memberwise copy, so
''' inherited fields are copied the same shallow way.
''' </summary>
Public Class TaskSharepointDeleteListClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable

    Private strTitle As String
    Property Title() As String
        Get
            Return strTitle
        End Get
        Set(value As String)
            strTitle = value
        End Set
    End Property

    Function CloneType() As TaskSharepointDeleteListClass
        Return CType(Me.Clone(), TaskSharepointDeleteListClass)
    End Function

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
