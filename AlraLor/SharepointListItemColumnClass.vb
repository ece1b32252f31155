''' <summary>
''' Describes one column of a list item by internal name, column name, .NET data type and a required
''' flag, and copies itself field by field.
''' </summary>
Public Class SharepointListItemColumnClass
    Implements ICloneable

    Private strInternalName As String
    Private strColumnName As String
    ''' <summary>
    ''' Holds a System.Type object and stays Nothing until DataType is set.
    ''' </summary>
    Private typDataType As Type
    Private bolRequired As Boolean

    Property InternalName As String
        Set(value As String)
            strInternalName = value
        End Set
        Get
            Return strInternalName
        End Get
    End Property

    Property ColumnName As String
        Set(value As String)
            strColumnName = value
        End Set
        Get
            Return strColumnName
        End Get
    End Property

    Property DataType As Type
        Set(value As Type)
            typDataType = value
        End Set
        Get
            Return typDataType
        End Get
    End Property

    Property Required As Boolean
        Set(value As Boolean)
            bolRequired = value
        End Set
        Get
            Return bolRequired
        End Get
    End Property

    ''' <summary>
    ''' MemberwiseClone copies the Type reference, so the copy points at the same Type object; the
    ''' two strings are immutable, so nothing mutable is shared.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As SharepointListItemColumnClass
        Return CType(Me.Clone(), SharepointListItemColumnClass)
    End Function
End Class
