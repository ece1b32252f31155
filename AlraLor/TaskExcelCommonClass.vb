''' <summary>
''' Base for the Excel task classes, holding the worksheet and cell-coordinate choices they share.
''' </summary>
<Serializable()> Public Class TaskExcelCommonClass

   Public Enum ExcelWorksheetT
      First
      Specific
   End Enum

   Public Enum CellCoordinateT
      ByPosition
      ByReference
      ByPositionRange
      ByReferenceRange
      All
   End Enum

End Class
