''' <summary>
''' Base of the Sharepoint task settings.
''' </summary>
<Serializable()> _
Public Class TaskSharepointCommonClass

    ''' <summary>
    ''' The template a list is created from.
    ''' </summary>
    Public Enum ListTemplateT
        DocumentLibrary
    End Enum

    ''' <summary>
    ''' Whether a list shows in the site's quick launch.
    ''' </summary>
    Public Enum QuickLaunchOptionT
        [On]
    End Enum

End Class
