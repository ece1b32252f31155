''' <summary>
''' Cloneable directory task that names one property to read, alongside the inherited credential and
''' parent path. Clone makes a memberwise copy, which fully separates these string fields.
''' </summary>
<Serializable()> _
Public Class TaskADGetObjectPropertyClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private propertyNameValue As String
    Public Property PropertyName() As String
        Get
            Return propertyNameValue
        End Get
        Set(ByVal value As String)
            propertyNameValue = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADGetObjectPropertyClass
        Return CType(Clone(), TaskADGetObjectPropertyClass)
    End Function

End Class
