' Defines an exit code entry, made of a code number, a description and a result kind, which
' XmlSerializer writes under the short names ECC, C, D and R. It also defines a message class that
' carries one entry to add to a collection, optionally with a second entry. Entries clone
' shallowly, and the copy is fully independent because every field is a number, an enum or an
' immutable string.
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' The XmlType and XmlElement names define the stored XML form; renaming them means XML written
''' earlier no longer maps onto these properties.
''' </summary>
<Serializable()> <XmlType("ECC")> Public Class ExitCodeClass
    Implements ICloneable

#Region "Variables - Public"
    Private intCode As Integer
    Private strDescription As String
    ''' <summary>
    ''' Starts at NotSet because the enum has no member numbered 0, the value an uninitialised enum
    ''' field would otherwise hold.
    ''' </summary>
    Private typExitCodeResult As ExitCodeResultT = ExitCodeResultT.NotSet
#End Region 'Variables - Public

#Region "Properties - Public"
    <XmlElement("C")> Public Property Code() As Integer
        Get
            Return intCode
        End Get
        Set(ByVal value As Integer)
            intCode = value
        End Set
    End Property
    <XmlElement("D")> Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal value As String)
            strDescription = value
        End Set
    End Property
    <XmlElement("R")> Public Property ExitCodeResult() As ExitCodeResultT
        Get
            Return typExitCodeResult
        End Get
        Set(ByVal value As ExitCodeResultT)
            typExitCodeResult = value
        End Set
    End Property
#End Region 'Properties - Public

#Region "ICloneable Members"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As ExitCodeClass
        Return DirectCast(Clone, ExitCodeClass)
    End Function
#End Region 'ICloneable Members

    ''' <summary>
    ''' Numbering starts at 1, so 0 is never a named result.
    ''' </summary>
    Public Enum ExitCodeResultT
        Success = 1
        Failure = 2
        NotSet = 3
        NotFound = 4
    End Enum
End Class

Namespace Messages

    ''' <summary>
    ''' Message for adding an exit code to the collection named by ExitCodeCollectionId; ExitCode
    ''' holds the entry to store, and OldExitCode starts as Nothing.
    ''' </summary>
    Public Class ExitCodeAddClass

#Region "Variables - Public"
        Private strExitCodeCollectionId As String = String.Empty
        Private typExitCode As ExitCodeClass
        'Used if ExitCode-code is changed
        Private typOldExitCode As ExitCodeClass = Nothing
#End Region 'Variables - Public

#Region "Properties - Public"
        Public Property ExitCodeCollectionId() As String
            Get
                Return strExitCodeCollectionId
            End Get
            Set(ByVal value As String)
                strExitCodeCollectionId = value
            End Set
        End Property
        Public Property ExitCode() As ExitCodeClass
            Get
                Return typExitCode
            End Get
            Set(ByVal value As ExitCodeClass)
                typExitCode = value
            End Set
        End Property
        Public Property OldExitCode() As ExitCodeClass
            Get
                Return typOldExitCode
            End Get
            Set(ByVal value As ExitCodeClass)
                typOldExitCode = value
            End Set
        End Property
#End Region 'Properties - Public

    End Class
End Namespace
