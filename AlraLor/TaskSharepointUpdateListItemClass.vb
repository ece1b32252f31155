''' <summary>
''' Describes updating one list item by item id with a list of field values, on top of inherited
''' shared settings. Clone copies memberwise and then replaces the shared Fields list with the
''' result of TaskClass.CloneFieldValueList.
''' </summary>
Public Class TaskSharepointUpdateListItemClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable
    Private strListItemId As String
    Property ListItemId() As String
        Get
            Return strListItemId
        End Get
        Set(value As String)
            strListItemId = value
        End Set
    End Property

    Private lstFields As New System.Collections.Generic.List(Of FieldValueClass)
    Property Fields() As System.Collections.Generic.List(Of FieldValueClass)
        Get
            Return lstFields
        End Get
        Set(value As System.Collections.Generic.List(Of FieldValueClass))
            lstFields = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Dim objClone As TaskSharepointUpdateListItemClass = CType(Me.MemberwiseClone(), TaskSharepointUpdateListItemClass)

        ' Passes objClone.Fields, which at this point is still the original's list, and stores
        ' what the call returns.
        objClone.Fields = TaskClass.CloneFieldValueList(objClone.Fields)

        Return objClone
    End Function

    Function CloneType() As TaskSharepointUpdateListItemClass
        Return CType(Me.Clone(), TaskSharepointUpdateListItemClass)
    End Function
End Class
