''' <summary>
''' Holds one attribute as a name plus an untyped value, and supports copying and ordering by name.
''' CloneList builds a new list by calling CloneType on each element, which goes through Clone and
''' MemberwiseClone. Each copy is therefore a new instance whose ObjectValue still refers to the
''' same object as its source.
''' </summary>
Public Class DynamicsCRMAttributeClass
    Implements ICloneable
    Implements IComparable(Of DynamicsCRMAttributeClass)

#Region "Variables"
    Private strName As String
    Private objObjectValue As Object
#End Region

#Region "Public Properties"
    Public Property Name As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property ObjectValue As Object
        Get
            Return objObjectValue
        End Get
        Set(ByVal value As Object)
            objObjectValue = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' A Nothing list makes For Each throw NullReferenceException, and so does a Nothing element
    ''' when CloneType is called on it; an empty list returns a new empty list.
    ''' </summary>
    Public Shared Function CloneList(attributesList As List(Of DynamicsCRMAttributeClass)) As List(Of DynamicsCRMAttributeClass)
        Dim lst As New List(Of DynamicsCRMAttributeClass)
        For Each attrib In attributesList
            lst.Add(attrib.CloneType)
        Next
        Return lst
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As DynamicsCRMAttributeClass
        Return Me.Clone
    End Function

    ''' <summary>
    ''' Sorting uses String.CompareTo on Name: a Nothing Name on this instance throws, while a
    ''' Nothing Name on other sorts first because any string compares greater than Nothing.
    ''' </summary>
    Public Function CompareTo(other As DynamicsCRMAttributeClass) As Integer Implements IComparable(Of DynamicsCRMAttributeClass).CompareTo
        Return Me.Name.CompareTo(other.Name)
    End Function
End Class
