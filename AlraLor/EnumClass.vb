''' <summary>
''' Enumerations shared by the task, trigger and message classes.
''' </summary>
<Serializable()> _
Public Class EnumClass
    ''' <summary>
    ''' Members have no explicit values, so each takes its position from 0, and a field of such a
    ''' type that is never assigned holds the first member, here Local.
    ''' </summary>
    Public Enum Scope
        Local
    End Enum

    Public Enum ArchitectureT
        xAny
        xUnknown
    End Enum

    Public Enum ExistActionT
        ''' <summary>
        ''' Overwrite is 0 and Skip is 1, so an unset ExistActionT field means Overwrite.
        ''' </summary>
        Overwrite
        Skip
    End Enum

    Public Enum ModifyOptionT
        DoNotModify
    End Enum

    Public Enum DataSourceT
        File
        Variable
    End Enum

    Public Enum DestinationT
        Output
    End Enum

    Public Enum SortDirectT
        Ascending
    End Enum

    Public Enum FilterSortValueT
        Modified
    End Enum

    Public Enum WakeUpT
        AtDateTime
    End Enum

    Public Enum SizeDiffT
        Smaller
    End Enum

    Public Enum PathOutputT
        FullPath
    End Enum

    Public Enum FileDestinationT
        NewFolderFileWildCard
    End Enum

    Public Enum UserTargetT
        AllUsers
    End Enum

    Public Enum MonitorStateT
        Off
    End Enum

    Public Enum LogoffScope
        LogoffAllUsers
    End Enum
End Class
