' Adds no fields to its inherited settings; Clone copies them memberwise and CloneType casts the
' result to this type.
Imports System.Xml.Serialization
Public Class TaskVMWareCheckVMStatusClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVMWareCheckVMStatusClass
        Return CType(Me.Clone(), TaskVMWareCheckVMStatusClass)
    End Function
End Class
