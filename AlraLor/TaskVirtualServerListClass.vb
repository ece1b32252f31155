' Holds a filter of virtual machine status values on top of the shared host settings, and clones
' with its own copy of that filter list.
Imports System.Xml.Serialization
Public Class TaskVirtualServerListClass
    Inherits TaskVirtualServerSharedClass
    Implements ICloneable
    Private lstStatusFilter As New System.Collections.Generic.List(Of TaskVirtualServerSharedClass.VirtualServerStatusT)

    Property StatusFilter As List(Of VirtualServerStatusT)
        Set(value As List(Of VirtualServerStatusT))
            lstStatusFilter = value
        End Set
        Get
            Return lstStatusFilter
        End Get
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Dim objClone As TaskVirtualServerListClass = CType(Me.MemberwiseClone(), TaskVirtualServerListClass)
        ' Copies the list when present. The items are enum values, so the new list shares nothing
        ' with the original, and a Nothing filter stays Nothing in the copy.
        If lstStatusFilter IsNot Nothing Then objClone.lstStatusFilter = New List(Of VirtualServerStatusT)(lstStatusFilter)
        Return objClone
    End Function

    Function CloneType() As TaskVirtualServerListClass
        Return CType(Me.Clone(), TaskVirtualServerListClass)
    End Function
End Class
