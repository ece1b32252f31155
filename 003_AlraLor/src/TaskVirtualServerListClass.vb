Imports System.Xml.Serialization
Public Class TaskVirtualServerListClass
    Inherits TaskVirtualServerSharedClass
    Implements ICloneable
    ''' <summary>
    ''' Starts empty. The field spells the nested enum type out in full, and the property's shorter
    ''' name is the same inherited type.
    ''' </summary>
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
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerListClass
        Return CType(Me.Clone(), TaskVirtualServerListClass)
    End Function
End Class
