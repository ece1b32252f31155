''' <summary>
''' Names a list by title on top of inherited shared settings, and copies itself memberwise,
''' inherited fields included.
''' </summary>
Public Class TaskSharepointDescribeListClass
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

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointDescribeListClass
        Return CType(Me.Clone(), TaskSharepointDescribeListClass)
    End Function
End Class
