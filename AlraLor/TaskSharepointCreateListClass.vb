''' <summary>
''' Describes a list to be created: title, description, feature flags, template type, quick launch
''' option and column definitions, on top of inherited shared settings. Clone makes a memberwise
''' copy, then gives the copy a new Columns list filled with CloneType copies of each column.
''' Editing the copy's columns therefore leaves the original untouched. Inherited fields come along
''' only through the memberwise copy.
''' </summary>
Public Class TaskSharepointCreateListClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable

    Public Sub New()

    End Sub

    Private strTitle As String
    Property Title() As String
        Get
            Return strTitle
        End Get
        Set(value As String)
            strTitle = value
        End Set
    End Property

    Private strDescription As String
    Property Description() As String
        Get
            Return strDescription
        End Get
        Set(value As String)
            strDescription = value
        End Set
    End Property

    Private bolEnableAttachments As Boolean
    Property EnableAttachments() As Boolean
        Get
            Return bolEnableAttachments
        End Get
        Set(value As Boolean)
            bolEnableAttachments = value
        End Set
    End Property

    Private bolEnableVersioning As Boolean
    Property EnableVersioning() As Boolean
        Get
            Return bolEnableVersioning
        End Get
        Set(value As Boolean)
            bolEnableVersioning = value
        End Set
    End Property

    Private bolEnableFolderCreation As Boolean
    Property EnableFolderCreation() As Boolean
        Get
            Return bolEnableFolderCreation
        End Get
        Set(value As Boolean)
            bolEnableFolderCreation = value
        End Set
    End Property

    ''' <summary>
    ''' New instances default to a document library template.
    ''' </summary>
    Private typListTemplateType As ListTemplateT = ListTemplateT.DocumentLibrary
    Property ListTemplateType() As ListTemplateT
        Get
            Return typListTemplateType
        End Get
        Set(value As ListTemplateT)
            typListTemplateType = value
        End Set
    End Property

    ''' <summary>
    ''' The quick launch option defaults to On until set.
    ''' </summary>
    Private typQuickLaunch As QuickLaunchOptionT = QuickLaunchOptionT.On
    Property QuickLaunch() As QuickLaunchOptionT
        Get
            Return typQuickLaunch
        End Get
        Set(value As QuickLaunchOptionT)
            typQuickLaunch = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty. Clone walks this list, so setting it to Nothing or adding a Nothing column
    ''' makes Clone throw.
    ''' </summary>
    Private lstColumns As New System.Collections.Generic.List(Of SharepointListColumnClass)
    Property Columns() As System.Collections.Generic.List(Of SharepointListColumnClass)
        Get
            Return lstColumns
        End Get
        Set(value As System.Collections.Generic.List(Of SharepointListColumnClass))
            lstColumns = value
        End Set
    End Property

    Public Function CloneType() As TaskSharepointCreateListClass
        Return CType(Me.Clone(), TaskSharepointCreateListClass)
    End Function

    Function Clone() As Object Implements System.ICloneable.Clone
        Dim objClone As TaskSharepointCreateListClass = CType(Me.MemberwiseClone(), TaskSharepointCreateListClass)
        ' A new list is needed because MemberwiseClone left the copy pointing at the original's
        ' list; adding to that list would change the original.
        objClone.Columns = New List(Of SharepointListColumnClass)

        ' Iterates the original's Columns, so the copy keeps the same order and count; for
        ' example, three columns give three new SharepointListColumnClass objects.
        For Each sharepointcolumn As SharepointListColumnClass In Columns
            objClone.Columns.Add(sharepointcolumn.CloneType)
        Next

        Return objClone
    End Function
End Class
