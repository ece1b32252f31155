''' <summary>
''' Lists folders
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class TaskFolderListClass
    Implements System.ICloneable


    ''' <summary>
    ''' Folder selection filter
    ''' </summary>
    ''' <remarks></remarks>
    Private objFolderFilter As New FolderFilterClass()
    ''' <summary>
    ''' Folder selection filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FolderFilter() As FolderFilterClass
        Get
            ' Starts as a new FolderFilterClass, so it is never Nothing unless set that way.
            Return objFolderFilter
        End Get
        Set(ByVal value As FolderFilterClass)
            objFolderFilter = value
        End Set
    End Property
    ''' <summary>
    ''' The separator between folders in the output
    ''' </summary>
    ''' <remarks></remarks>
    Private typFolderSeparator As TaskSQLOutputSettingsClass.FieldSeparatorCharT = _
    TaskSQLOutputSettingsClass.FieldSeparatorCharT.CrLF
    ''' <summary>
    ''' The separator between folders in the output
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FolderSeparator() As TaskSQLOutputSettingsClass.FieldSeparatorCharT
        Get
            ' Defaults to CrLF, so each folder goes on its own line.
            Return typFolderSeparator
        End Get
        Set(ByVal value As TaskSQLOutputSettingsClass.FieldSeparatorCharT)
            typFolderSeparator = value
        End Set
    End Property

    ''' <summary>
    ''' What type of path output should be generated
    ''' </summary>
    ''' <remarks></remarks>
    Private typPathOutputType As EnumClass.PathOutputT = EnumClass.PathOutputT.FullPath
    ''' <summary>
    ''' What type of path output should be generated
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PathOutputType() As EnumClass.PathOutputT
        Get
            Return typPathOutputType
        End Get
        Set(ByVal value As EnumClass.PathOutputT)
            typPathOutputType = value
        End Set
    End Property

    ''' <summary>
    ''' This is a shallow copy. FolderFilterClass is a class, so the clone shares the original's
    ''' FolderFilter object. Use FolderFilter.CloneType when the copy must be edited separately.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskFolderListClass
        ' The cast cannot fail because MemberwiseClone keeps the runtime type.
        Return CType(Me.Clone, TaskFolderListClass)
    End Function

End Class
