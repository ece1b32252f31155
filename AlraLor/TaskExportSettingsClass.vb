''' <summary>
''' Holds export options: a credential, a choice between the default path and Path, a flag to export
''' all settings and a list of SettingsT categories. Clone is shallow, so the copy and the source
''' share one Settings list object.
''' </summary>
<Serializable()> _
Public Class TaskExportSettingsClass
    Implements ICloneable
    Private _Credential As String = ""
    ''' <summary>
    ''' Members take implicit values 0 to 11 in declared order, and binary serialization stores
    ''' these numbers, so new members belong at the end.
    ''' </summary>
    Public Enum SettingsT
        Conditions
        Jobs
        Notifications
        TimeExceptions
        Credentials
        InternalSettings
        UserPermissions
        Connections
        PGPKeyRings
        Certificates
        NetworkDrives
        Variables
    End Enum
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property
    Private _UseDefaultPath As Boolean = True
    Public Property UseDefaultPath() As Boolean
        Get
            Return _UseDefaultPath
        End Get
        Set(ByVal value As Boolean)
            _UseDefaultPath = value
        End Set
    End Property
    ''' <summary>
    ''' The folder the file will be saved in.
    ''' </summary>
    ''' <remarks></remarks>
    Private _Path As String
    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
        End Set
    End Property

    ''' <summary>
    ''' A public field created for each instance; entries are not checked for duplicates.
    ''' </summary>
    Public Settings As New List(Of SettingsT)
    ''' <summary>
    ''' Setting
    ''' </summary>
    ''' <remarks></remarks>
    Private _ExportAllSettings As Boolean = True
    Public Property ExportAllSettings() As Boolean
        Get
            Return _ExportAllSettings
        End Get
        Set(ByVal value As Boolean)
            _ExportAllSettings = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Copy As TaskExportSettingsClass
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class
