Imports System
''' <summary>
''' ObjectType defaults to Computer. All fields are strings or enums, so the shallow clone shares
''' nothing mutable.
''' </summary>
<Serializable()> _
Public Class TaskADCreateObjectClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private nameValue As String
    Public Property Name() As String
        Get
            Return nameValue
        End Get
        Set(ByVal value As String)
            nameValue = value
        End Set
    End Property

    Private objectTypeValue As ObjectTypeEnum = ObjectTypeEnum.Computer
    Public Property ObjectType() As ObjectTypeEnum
        Get
            Return objectTypeValue
        End Get
        Set(ByVal value As ObjectTypeEnum)
            objectTypeValue = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' MemberwiseClone builds a new object of the same runtime type and copies every field into it,
    ''' including the fields declared in TaskADCommonClass, so Name and ObjectType come across with
    ''' the inherited settings.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Because of Shadows, which CloneType runs depends on the declared type of the variable. The
    ''' cast after Clone holds because the copy keeps the runtime type of Me.
    ''' </summary>
    Public Shadows Function CloneType() As TaskADCreateObjectClass
        Return CType(Clone(), TaskADCreateObjectClass)
    End Function

End Class
