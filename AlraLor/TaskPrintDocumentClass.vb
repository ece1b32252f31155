''' <summary>
''' Describes printing one file, namely printer, orientation, page range, page list, document type
''' detection, document type and copy count, as public fields with defaults taken from
''' PrinterSettingsClass enums; Clone returns a shallow copy.
''' </summary>
<Serializable()> _
Public Class TaskPrintDocumentClass
    Implements ICloneable

    Public Enum AutoDetectDocTypeT
        Yes
        No
    End Enum

    Public PrinterName As String = String.Empty
    Public Orientation As PrinterSettingsClass.EnmOrientation = PrinterSettingsClass.EnmOrientation.Portrait
    Public PrintRange As PrinterSettingsClass.EnmPrintRange = PrinterSettingsClass.EnmPrintRange.AllPages
    Public Pages As String = String.Empty
    Public AutoDetectDocType As AutoDetectDocTypeT = AutoDetectDocTypeT.Yes
    Public DocType As PrinterSettingsClass.DocumentType = PrinterSettingsClass.DocumentType.WORD
    ''' <summary>
    ''' The copy count is a Short, so values above 32767 cannot be stored.
    ''' </summary>
    Public NoCopies As Short = 1

    Public File As String = ""

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class
