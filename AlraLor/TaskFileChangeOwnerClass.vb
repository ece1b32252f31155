''' <summary>
''' Settings for changing the owner of files or folders. UserOrGroup and OwnerCredential start as
''' empty strings, not Nothing.
''' </summary>
Public Class TaskFileChangeOwnerClass
    Implements System.ICloneable

    Public Enum ChangeOwnerTargetT
        Files
        Folders
    End Enum
    ''' <summary>
    ''' The target for owner changes
    ''' </summary>
    ''' <remarks></remarks>
    Private typChangeOwnerTarget As ChangeOwnerTargetT = ChangeOwnerTargetT.Files
    ''' <summary>
    ''' The target for owner changes
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ChangeOwnerTarget() As ChangeOwnerTargetT
        Get
            ' Defaults to Files, which is 0.
            Return typChangeOwnerTarget
        End Get
        Set(ByVal value As ChangeOwnerTargetT)
            typChangeOwnerTarget = value
        End Set
    End Property


    ''' <summary>
    ''' The user or group to change owner to.
    ''' </summary>
    ''' <remarks></remarks>
    Private strUserOrGroup As String = String.Empty
    ''' <summary>
    ''' The user or group to change owner to.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property UserOrGroup() As String
        Get
            Return strUserOrGroup
        End Get
        Set(ByVal value As String)
            strUserOrGroup = value
        End Set
    End Property

    ''' <summary>
    ''' File filter, if owner change target is files
    ''' </summary>
    ''' <remarks></remarks>
    Private objFileFilter As FileFilterClass = New FileFilterClass
    ''' <summary>
    ''' File filter, if owner change target is files
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FileFilter() As FileFilterClass
        Get
            ' Both filters are kept regardless of ChangeOwnerTarget.
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property
    ''' <summary>
    ''' Folder filter, if owner change target is folders
    ''' </summary>
    ''' <remarks></remarks>
    Private objFolderFilter As New FolderFilterClass
    ''' <summary>
    ''' Folder filter, if owner change target is folders
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FolderFilter() As FolderFilterClass
        Get
            Return objFolderFilter
        End Get
        Set(ByVal value As FolderFilterClass)
            objFolderFilter = value
        End Set
    End Property

    ''' <summary>
    ''' The owner credential used to change the owner
    ''' </summary>
    ''' <remarks></remarks>
    Private strOwnerCredential As String = String.Empty
    ''' <summary>
    ''' The owner credential used to change the owner
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OwnerCredential() As String
        Get
            Return strOwnerCredential
        End Get
        Set(ByVal value As String)
            strOwnerCredential = value
        End Set
    End Property
    ''' <summary>
    ''' This is a shallow copy. The clone shares the FolderFilter object with the original, and
    ''' FileFilter is not cloned here.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskFileChangeOwnerClass
        Return CType(Me.Clone, TaskFileChangeOwnerClass)
    End Function
End Class
