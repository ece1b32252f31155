''' <summary>
''' Identifies list items by list title and item id, the id kept as a string, on top of inherited
''' shared settings.
''' </summary>
Public Class TaskSharepointDeleteListItemsClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable
    Private strListTitle As String
    Property ListTitle() As String
        Get
            Return strListTitle
        End Get
        Set(value As String)
            strListTitle = value
        End Set
    End Property

    Private strListItemId As String
    Property ListItemId() As String
        Get
            Return strListItemId
        End Get
        Set(value As String)
            strListItemId = value
        End Set
    End Property

    ''' <summary>
    ''' Both own fields are strings, so the memberwise copy is independent for them; inherited
    ''' fields are copied the same shallow way.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskSharepointDeleteListItemsClass
        Return CType(Me.Clone(), TaskSharepointDeleteListItemsClass)
    End Function
End Class
