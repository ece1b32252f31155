''' <summary>
''' Describes one list column by its schema XML and whether it goes in the default view, and makes
''' copies of itself.
''' </summary>
Public Class SharepointListColumnClass
    Implements ICloneable

    Private strSchemaXML As String
    Property SchemaXML() As String
        Get
            Return strSchemaXML
        End Get
        Set(value As String)
            strSchemaXML = value
        End Set
    End Property

    Private bolDefaultView As Boolean
    Property DefaultView() As Boolean
        Get
            Return bolDefaultView
        End Get
        Set(value As Boolean)
            bolDefaultView = value
        End Set
    End Property

    Function CloneType() As SharepointListColumnClass
        Return CType(Me.Clone(), SharepointListColumnClass)
    End Function

    Function Clone() As Object Implements System.ICloneable.Clone
        ' A memberwise copy is already independent here, because the only fields are an immutable
        ' string and a Boolean.
        Dim objClone As SharepointListColumnClass = CType(Me.MemberwiseClone(), SharepointListColumnClass)

        Return objClone
    End Function
End Class
