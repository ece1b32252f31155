Imports System
''' <summary>
''' Uses ObjectTypeGetEnum, defaulting to User; ObjectTypeEnum has no User member. All fields are
''' strings or enums.
''' </summary>
<Serializable()> _
Public Class TaskADGetObjectPathClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' ObjectTypeGetEnum is a different enum from the ObjectTypeEnum used by
    ''' TaskADCreateObjectClass, so these two ObjectType properties take separate value sets.
    ''' </summary>
    Private objectTypeValue As ObjectTypeGetEnum = ObjectTypeGetEnum.User
    Public Property ObjectType() As ObjectTypeGetEnum
        Get
            Return objectTypeValue
        End Get
        Set(ByVal value As ObjectTypeGetEnum)
            objectTypeValue = value
        End Set
    End Property

    Private nameValue As String
    Public Property Name() As String
        Get
            Return nameValue
        End Get
        Set(ByVal value As String)
            nameValue = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A Function with no access modifier in a class is Public, so outside code can call Clone
    ''' directly. It copies ObjectType, Name and the inherited fields in one step.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' The cast holds because MemberwiseClone keeps Me's runtime type, so a subclass instance also
    ''' comes back as that subclass.
    ''' </summary>
    Public Shadows Function CloneType() As TaskADGetObjectPathClass
        Return CType(Clone(), TaskADGetObjectPathClass)
    End Function

End Class
