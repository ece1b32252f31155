''' <summary>
''' Holds a named, identified group of TimeExceptionClass items with a description, and can be
''' cloned.
''' </summary>
<Serializable()> _
Public Class TimeExceptionCollectionClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' Each instance starts with its own empty list. The setter replaces the list reference without
    ''' copying it.
    ''' </summary>
    Private _timeExceptions As New List(Of TimeExceptionClass)
    Public Property TimeExceptions() As List(Of TimeExceptionClass)
        Get
            Return _timeExceptions
        End Get
        Set(ByVal Value As List(Of TimeExceptionClass))
            _timeExceptions = Value
        End Set
    End Property
    Private _id As String
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property
    Private _name As String
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Private _description As String
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property
#End Region

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The new instance gets its own empty exception list from the field initializer. Only
        ' Name, Description and Id are copied, so the source's exceptions are not carried into the
        ' clone.
        Dim tecc As New TimeExceptionCollectionClass
        tecc.Name = Name
        tecc.Description = Description
        tecc.Id = Id
        Return tecc
    End Function
#End Region

End Class
