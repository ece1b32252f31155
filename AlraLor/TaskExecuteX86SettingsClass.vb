''' <summary>
''' Declares no members, so an instance carries no settings at all.
''' </summary>
Public Class TaskExecuteX86SettingsClass

End Class
