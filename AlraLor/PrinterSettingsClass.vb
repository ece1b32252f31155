''' <summary>
''' How a document is printed.
''' </summary>
<Serializable()> _
Public Class PrinterSettingsClass
    Public Enum EnmOrientation
        Portrait
    End Enum

    Public Enum EnmPrintRange
        AllPages
    End Enum

    Public Enum DocumentType
        WORD
    End Enum
End Class
