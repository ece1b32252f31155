''' <summary>
''' Parameter records for Azure VM and web site tasks, each carrying a ConnectionId and copying
''' itself shallowly with MemberwiseClone. The VM classes name their target by VMName and
''' ServiceName, both defaulting to empty strings, while the web classes use WebSiteName,
''' WebSpaceEntityName and GeoRegion, which start as Nothing. CloneType casts the Clone result to
''' the concrete class. Unlike the EC2 records these carry no Serializable attribute, which
''' XmlSerializer does not require.
''' </summary>
Public Class TaskAzureCreateVMClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property VMName() As String = String.Empty
    Public Property ServiceName() As String = String.Empty

    ''' <summary>
    ''' Shallow copy: the three string properties are shared by reference, which has no effect on
    ''' the original because strings are immutable.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone; the CType succeeds because MemberwiseClone keeps the runtime type.
    ''' </summary>
    Public Function CloneType() As TaskAzureCreateVMClass
        Return CType(Clone(), TaskAzureCreateVMClass)
    End Function
End Class

''' <summary>
''' Web site record: ConnectionId plus WebSiteName, WebSpaceEntityName and GeoRegion, none of which
''' has a default.
''' </summary>
Public Class TaskAzureCreateWebClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property WebSiteName() As String
    Public Property WebSpaceEntityName() As String
    Public Property GeoRegion() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureCreateWebClass
        Return CType(Clone(), TaskAzureCreateWebClass)
    End Function
End Class

''' <summary>
''' Same four fields as TaskAzureCreateWebClass; the two types differ only by name.
''' </summary>
Public Class TaskAzureRemoveWebClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property WebSiteName() As String
    Public Property WebSpaceEntityName() As String
    Public Property GeoRegion() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureRemoveWebClass
        Return CType(Clone(), TaskAzureRemoveWebClass)
    End Function
End Class

''' <summary>
''' VM record with the same fields and defaults as TaskAzureCreateVMClass.
''' </summary>
Public Class TaskAzureRestartVMClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property VMName() As String = String.Empty
    Public Property ServiceName() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureRestartVMClass
        Return CType(Clone(), TaskAzureRestartVMClass)
    End Function
End Class

''' <summary>
''' Web site record with the same fields as the create and remove web classes.
''' </summary>
Public Class TaskAzureRestartWebClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property WebSiteName() As String
    Public Property WebSpaceEntityName() As String
    Public Property GeoRegion() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureRestartWebClass
        Return CType(Clone(), TaskAzureRestartWebClass)
    End Function
End Class

''' <summary>
''' VMName and ServiceName default to empty strings, while ConnectionId stays Nothing until
''' assigned.
''' </summary>
Public Class TaskAzureStartVMClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property VMName() As String = String.Empty
    Public Property ServiceName() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureStartVMClass
        Return CType(Clone(), TaskAzureStartVMClass)
    End Function
End Class

''' <summary>
''' Another web site record; its clone shares all four string values with the original.
''' </summary>
Public Class TaskAzureStartWebClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property WebSiteName() As String
    Public Property WebSpaceEntityName() As String
    Public Property GeoRegion() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureStartWebClass
        Return CType(Clone(), TaskAzureStartWebClass)
    End Function
End Class

''' <summary>
''' The only VM record with an extra option, Deallocate, which defaults to False.
''' </summary>
Public Class TaskAzureStopVMClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property VMName() As String = String.Empty
    Public Property ServiceName() As String = String.Empty
    ''' <summary>
    ''' A Boolean value, so MemberwiseClone copies it outright rather than sharing it.
    ''' </summary>
    Public Property Deallocate() As Boolean

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureStopVMClass
        Return CType(Clone(), TaskAzureStopVMClass)
    End Function
End Class

''' <summary>
''' Web site record with the same fields as the other web classes.
''' </summary>
Public Class TaskAzureStopWebClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property WebSiteName() As String
    Public Property WebSpaceEntityName() As String
    Public Property GeoRegion() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureStopWebClass
        Return CType(Clone(), TaskAzureStopWebClass)
    End Function
End Class

''' <summary>
''' VM record whose VMName and ServiceName start empty, as in the other VM classes.
''' </summary>
Public Class TaskAzureUpdateVMClass
    Implements ICloneable

    Public Property ConnectionId() As String
    Public Property VMName() As String = String.Empty
    Public Property ServiceName() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskAzureUpdateVMClass
        Return CType(Clone(), TaskAzureUpdateVMClass)
    End Function
End Class
