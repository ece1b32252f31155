''' <summary>
''' Holds three on/off options for an update task: downloading and installing default to on,
''' installing hidden updates to off. Clone copies the instance memberwise, and since every field is
''' a Boolean the copy shares nothing with the original; CloneType returns the same copy typed.
''' </summary>
<Serializable()> Public Class TaskWindowsUpdateClass
    Implements System.ICloneable

#Region "Declarations"
    Dim bolDownloadUpdates As Boolean = True
    Dim bolInstallUpdates As Boolean = True
    ''' <summary>
    ''' This one defaults to False, unlike the two fields above.
    ''' </summary>
    Dim bolInstallHiddenUpdates As Boolean
#End Region

    Public Property DownloadUpdates() As Boolean
        Get
            Return bolDownloadUpdates
        End Get
        Set(ByVal Value As Boolean)
            bolDownloadUpdates = Value
        End Set
    End Property
    Public Property InstallUpdates() As Boolean
        Get
            Return bolInstallUpdates
        End Get
        Set(ByVal Value As Boolean)
            bolInstallUpdates = Value
        End Set
    End Property
    Public Property InstallHiddenUpdates() As Boolean
        Get
            Return bolInstallHiddenUpdates
        End Get
        Set(ByVal Value As Boolean)
            bolInstallHiddenUpdates = Value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskWindowsUpdateClass
        Return CType(Me.Clone, TaskWindowsUpdateClass)
    End Function
End Class
