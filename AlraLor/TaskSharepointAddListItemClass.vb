''' <summary>
''' Describes adding one item to a list by list title and field values, on top of the inherited
''' shared settings. Clone copies every field shallowly, inherited ones included. It then replaces
''' the shared Fields list with the result of TaskClass.CloneFieldValueList.
''' </summary>
Public Class TaskSharepointAddListItemClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable

    Public Sub New()

    End Sub

    Private strListTitle As String
    Property ListTitle() As String
        Get
            Return strListTitle
        End Get
        Set(value As String)
            strListTitle = value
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
        Dim objClone As TaskSharepointAddListItemClass = CType(Me.MemberwiseClone(), TaskSharepointAddListItemClass)

        ' Right after MemberwiseClone, objClone.Fields is still the original's list, so this call
        ' receives that same list.
        objClone.Fields = TaskClass.CloneFieldValueList(objClone.Fields)

        Return objClone
    End Function

    Function CloneType() As TaskSharepointAddListItemClass
        Return CType(Me.Clone(), TaskSharepointAddListItemClass)
    End Function
End Class
