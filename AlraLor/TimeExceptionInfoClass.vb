' Plain pair of public DateTime fields marking a start and an end.
Imports System

Public Class TimeExceptionInfoClass
    Public DateStart As DateTime
    Public DateEnd As DateTime
End Class
