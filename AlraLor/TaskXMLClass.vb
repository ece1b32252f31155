' Serializable settings for XML file tasks that delete, edit, read or create nodes, each addressed
' by file path, XPath and an optional attribute name and credential, plus a result object and an
' exception type. The settings classes are independent and copy themselves through Clone. The read
' and create settings also hold lists, one of namespace prefixes and one of attribute name/value
' pairs. XmlTaskResult is filled once through its constructor and then exposes success, error
' message and outer and inner XML text read-only.
Imports System
Imports System.Collections.Generic

<Serializable()> Public Class TaskXMLDeleteNodeClass
    Implements ICloneable

    Private strFilePath As String = String.Empty
    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    Private strCredential As String = ""
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initializer, so it is Nothing until set, unlike the other strings here, which start
    ''' empty.
    ''' </summary>
    Public Property AttributeName() As String
    Public Property XPath As String = String.Empty

    ''' <summary>
    ''' A shallow copy is enough here since every field is a string.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskXMLDeleteNodeClass
        Return Clone()
    End Function
End Class

<Serializable()> Public Class TaskXMLEditNodeClass
    Implements ICloneable

    ''' <summary>
    ''' First is 0 and All is 1; EditNodeMode defaults to First.
    ''' </summary>
    Public Enum EditNodeT
        First
        All
    End Enum

    Public Property EditNodeMode() As EditNodeT = EditNodeT.First
    Public Property NewValue() As String = String.Empty

    Private strFilePath As String = String.Empty
    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    Private strCredential As String = ""
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Public Property AttributeName() As String
    Public Property XPath As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskXMLEditNodeClass
        Return Clone()
    End Function
End Class

<Serializable()> Public Class TaskXMLReadNodeClass
    Implements ICloneable

    Private strFilePath As String = String.Empty
    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    Private strCredential As String = ""
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private typDataSource As EnumClass.DataSourceT = EnumClass.DataSourceT.File
    Public Property DataSource() As EnumClass.DataSourceT
        Get
            Return typDataSource
        End Get
        Set(ByVal value As EnumClass.DataSourceT)
            typDataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initializer, so Variable is Nothing until assigned, while FilePath starts empty and
    ''' DataSource defaults to File.
    ''' </summary>
    Private strVariable As String
    Public Property Variable As String
        Get
            Return strVariable
        End Get
        Set(value As String)
            strVariable = value
        End Set
    End Property

    Public Property AttributeName() As String

    Public Property XPath As String = String.Empty

    ''' <summary>
    ''' By default a single node is selected and inner XML is the return type.
    ''' </summary>
    Public Property SelectSingleNode As Boolean = True
    Public Property ReturnType As XmlTaskResult.XMLReturnT = XmlTaskResult.XMLReturnT.InnerXML
    Public Property Namespaces As New List(Of XMLNamespaceClass)


    ''' <summary>
    ''' MemberwiseClone copies only the reference to Namespaces, so a clone and its source share one
    ''' list and the same XMLNamespaceClass entries.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskXMLReadNodeClass
        Return Clone()
    End Function
End Class

''' <summary>
''' One namespace binding, a prefix mapped to a URI, with no validation of either.
''' </summary>
<Serializable()> Public Class XMLNamespaceClass
    Public Property Prefix As String
    Public Property URI As String
End Class

<Serializable()> Public Class AttributeDescriptor
    Implements ICloneable
    Public Property Name As String
    Public Property Value As String


    ''' <summary>
    ''' A shallow copy is a full copy here because Name and Value are strings.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As AttributeDescriptor
        Return Clone()
    End Function
End Class
<Serializable()> Public Class TaskXMLCreateNodeClass
    Implements ICloneable

    ''' <summary>
    ''' Values run Ignore 0, Skip 1, Overwrite 2 and Fail 3; new settings use Fail.
    ''' </summary>
    Public Enum CreateXmlNodeConflict
        Ignore
        Skip
        Overwrite
        Fail
    End Enum

    Private strCredential As String = ""
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private strFilePath As String = String.Empty
    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    Public Property XPath As String = String.Empty
    Public Property Attributes As New List(Of AttributeDescriptor)
    Public Property NodeName As String
    Public Property NodeValue As String
    Public Property ConflictMode As CreateXmlNodeConflict = CreateXmlNodeConflict.Fail
    'Indicates whether the new element is added to the beginning of the list of child nodes.
    Public Property InsertAsFirstChild As Boolean

    Public Property DefaultNamespace As String
    Public Property DefaultNamespacePrefix As String

    ''' <summary>
    ''' Copies the scalar fields with MemberwiseClone, then replaces Attributes with a new list of
    ''' cloned descriptors, so editing the clone's attributes leaves the source untouched. With two
    ''' attributes, the clone gets a fresh list of two new AttributeDescriptor objects holding the
    ''' same names and values. If Attributes has been set to Nothing, the For Each loop throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim ret As TaskXMLCreateNodeClass = DirectCast(MemberwiseClone(), TaskXMLCreateNodeClass)

        Dim attrList As New List(Of AttributeDescriptor)
        For Each attr As AttributeDescriptor In Me.Attributes
            attrList.Add(attr.CloneType)
        Next
        ret.Attributes = attrList

        Return ret
    End Function
    Public Function CloneType() As TaskXMLCreateNodeClass
        Return Clone()
    End Function
End Class

''' <summary>
''' The fields are assigned only in the four-argument constructor; the parameterless one leaves
''' Success False and the three strings Nothing.
''' </summary>
Public Class XmlTaskResult
    Private m_success As Boolean
    Private m_errorMessage As String
    Private m_resultOuter As String
    Private m_resultInner As String

    Public ReadOnly Property Success As Boolean
        Get
            Return m_success
        End Get
    End Property
    Public ReadOnly Property ErrorMessage As String
        Get
            Return m_errorMessage
        End Get
    End Property
    Public ReadOnly Property ResultOuter As String
        Get
            Return m_resultOuter
        End Get
    End Property
    Public ReadOnly Property ResultInner As String
        Get
            Return m_resultInner
        End Get
    End Property

    Public Sub New(ByVal success As Boolean, ByVal errorMessage As String, ByVal resultOuter As String, ByVal resultInner As String)
        m_success = success
        m_errorMessage = errorMessage
        m_resultOuter = resultOuter
        m_resultInner = resultInner
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' InnerXML is 0 and OuterXML is 1; TaskXMLReadNodeClass.ReturnType is typed by this enum and
    ''' defaults to InnerXML.
    ''' </summary>
    Public Enum XMLReturnT
        InnerXML
        OuterXML
    End Enum
End Class

''' <summary>
''' Adds nothing to Exception except a message-only constructor that passes the message straight to
''' the base.
''' </summary>
Public Class XmlTasksException
    Inherits Exception
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
