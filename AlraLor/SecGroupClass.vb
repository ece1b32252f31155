''' <summary>
''' Serializable, cloneable security group holding an identifier, name, description and permissions
''' object. Each new instance gets a fresh GUID string as its Id. Clone copies the fields and gives
''' the copy the object returned by Sec.CloneType in place of the original's permissions reference.
''' </summary>
<Serializable()> _
Public Class SecGroupClass
    Implements ICloneable

    Private strId As String = System.Guid.NewGuid.ToString
    Private strName As String
    Private strDescription As String
    Private typSecPermissions As New SecPermissionsClass

#Region "Properties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal value As String)
            strDescription = value
        End Set
    End Property
    Public Property Sec() As SecPermissionsClass
        Get
            Return typSecPermissions
        End Get
        Set(ByVal value As SecPermissionsClass)
            typSecPermissions = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The copy keeps the same Id as the original, so the two still match by Id; if Sec is
        ' Nothing, the next line throws a NullReferenceException.
        Dim obj As SecGroupClass = Me.MemberwiseClone
        obj.Sec = Sec.CloneType
        Return obj
    End Function

    Public Function CloneType() As SecGroupClass
        Return CType(Clone(), SecGroupClass)
    End Function

End Class
