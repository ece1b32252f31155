''' <summary>
''' Sets attributes on file or folder
''' </summary>
''' <remarks></remarks>
Public Class TaskSetAttributesClass
    Implements System.ICloneable

    ''' <summary>
    ''' Files is 0 and Folders is 1, and Files is the default.
    ''' </summary>
    Public Enum AttributeChangeTargetT
        Files
        Folders
    End Enum
    ''' <summary>
    ''' The target for attribute sets
    ''' </summary>
    ''' <remarks></remarks>
    Private typAttributeChangeTarget As AttributeChangeTargetT = AttributeChangeTargetT.Files
    ''' <summary>
    ''' The target for attribute sets
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AttributeChangeTarget() As AttributeChangeTargetT
        Get
            Return typAttributeChangeTarget
        End Get
        Set(ByVal value As AttributeChangeTargetT)
            typAttributeChangeTarget = value
        End Set
    End Property

    ''' <summary>
    ''' Readonly attribute
    ''' </summary>
    ''' <remarks></remarks>
    Private typReadOnlyAttribute As EnumClass.ModifyOptionT = EnumClass.ModifyOptionT.DoNotModify
    ''' <summary>
    ''' Readonly attribute
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ReadOnlyAttribute() As EnumClass.ModifyOptionT
        Get
            ' All four attributes default to DoNotModify, so a new task changes nothing until an
            ' option is set.
            Return typReadOnlyAttribute
        End Get
        Set(ByVal value As EnumClass.ModifyOptionT)
            typReadOnlyAttribute = value
        End Set
    End Property
    ''' <summary>
    ''' System attribute
    ''' </summary>
    ''' <remarks></remarks>
    Private typSystemAttribute As EnumClass.ModifyOptionT = EnumClass.ModifyOptionT.DoNotModify
    ''' <summary>
    ''' System attribute
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SystemAttribute() As EnumClass.ModifyOptionT
        Get
            Return typSystemAttribute
        End Get
        Set(ByVal value As EnumClass.ModifyOptionT)
            typSystemAttribute = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden attribute
    ''' </summary>
    ''' <remarks></remarks>
    Private typHiddenAttribute As EnumClass.ModifyOptionT = EnumClass.ModifyOptionT.DoNotModify
    ''' <summary>
    ''' Hidden attribute
    ''' </summary>
    ''' <remarks></remarks>
    Public Property HiddenAttribute() As EnumClass.ModifyOptionT
        Get
            Return typHiddenAttribute
        End Get
        Set(ByVal value As EnumClass.ModifyOptionT)
            typHiddenAttribute = value
        End Set
    End Property
    ''' <summary>
    ''' Archive attribute
    ''' </summary>
    ''' <remarks></remarks>
    Private typArchiveAttribute As EnumClass.ModifyOptionT = EnumClass.ModifyOptionT.DoNotModify
    ''' <summary>
    ''' Archive attribute
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ArchiveAttribute() As EnumClass.ModifyOptionT
        Get
            Return typArchiveAttribute
        End Get
        Set(ByVal value As EnumClass.ModifyOptionT)
            typArchiveAttribute = value
        End Set
    End Property


    ''' <summary>
    ''' File filter, if attribute change target is files
    ''' </summary>
    ''' <remarks></remarks>
    Private objFileFilter As FileFilterClass = New FileFilterClass
    ''' <summary>
    ''' File filter, if attribute change target is files
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FileFilter() As FileFilterClass
        Get
            ' FileFilter and FolderFilter are both kept whatever AttributeChangeTarget says.
            ' Switching the target does not clear the other filter.
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property
    ''' <summary>
    ''' Folder filter, if attribute change target is folders
    ''' </summary>
    ''' <remarks></remarks>
    Private objFolderFilter As New FolderFilterClass
    ''' <summary>
    ''' Folder filter, if attribute change target is folders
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
    ''' This is a shallow copy. FolderFilterClass is a class, so the clone and the original share
    ''' one FolderFilter object. Call FolderFilter.CloneType on the copy if the two must change
    ''' independently. FileFilter is not cloned here either.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskSetAttributesClass
        Return CType(Me.Clone, TaskSetAttributesClass)
    End Function
End Class
