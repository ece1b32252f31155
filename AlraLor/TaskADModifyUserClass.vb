''' <summary>
''' Cloneable directory user change task holding an action type that defaults to Disable and a byte
''' array for the new value, alongside the inherited credential and parent path.
''' </summary>
<Serializable()> _
Public Class TaskADModifyUserClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private actionTypeValue As ModifyUserTypeEnum = ModifyUserTypeEnum.Disable
    Public Property ActionType() As ModifyUserTypeEnum
        Get
            Return actionTypeValue
        End Get
        Set(ByVal value As ModifyUserTypeEnum)
            actionTypeValue = value
        End Set
    End Property

    Private strNewValue As Byte()
    Public Property NewValue() As Byte()
        Get
            Return strNewValue
        End Get
        Set(ByVal value As Byte())
            strNewValue = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        ' Memberwise copy, so the NewValue array is shared, and in-place byte changes show in both
        ' objects.
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADModifyUserClass
        Return CType(Clone(), TaskADModifyUserClass)
    End Function

End Class
