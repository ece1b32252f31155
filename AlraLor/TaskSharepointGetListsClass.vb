''' <summary>
''' Adds no fields to its inherited shared settings; Clone copies those memberwise and CloneType
''' casts the result.
''' </summary>
Public Class TaskSharepointGetListsClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointGetListsClass
        Return CType(Me.Clone(), TaskSharepointGetListsClass)
    End Function
End Class
