''' <summary>
''' Holds no settings of its own beyond the shared Excel enums; its clone is a plain member-wise
''' copy.
''' </summary>
<Serializable()> Public Class TaskExcelSetCellClass
   Inherits TaskExcelCommonClass
   Implements ICloneable


   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskExcelSetCellClass
      Return DirectCast(Me.Clone, TaskExcelSetCellClass)
   End Function
End Class
