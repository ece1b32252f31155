''' <summary>
''' Declares a class with no fields, properties or methods.
''' </summary>
Public Class clsDCRMEntityItem
End Class
