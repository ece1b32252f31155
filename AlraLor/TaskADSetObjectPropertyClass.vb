''' <summary>
''' PropertyName and PropertyValue are plain strings, so the shallow clone is independent. Neither
''' value is checked here.
''' </summary>
<Serializable()> _
Public Class TaskADSetObjectPropertyClass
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

    ''' <summary>
    ''' Both strings start as Nothing, so reading PropertyName or PropertyValue before setting them
    ''' gives Nothing rather than an empty string.
    ''' </summary>
    Private _propertyValue As String
    Public Property PropertyValue() As String
        Get
            Return _propertyValue
        End Get
        Set(ByVal value As String)
            _propertyValue = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Returns the Clone result cast back to this class, so callers get PropertyName, PropertyValue
    ''' and the inherited fields without casting themselves.
    ''' </summary>
    Public Shadows Function CloneType() As TaskADSetObjectPropertyClass
        Return CType(Clone(), TaskADSetObjectPropertyClass)
    End Function

End Class
