''' <summary>
''' Serializable parameter records for EC2 tasks, one class per operation, each carrying a
''' Connection string plus any operation-specific fields such as VolumeId, Description, SnapshotId,
''' InstanceId or Filter. Every class implements ICloneable through MemberwiseClone, so a copy is
''' shallow, but because each field is an immutable string, changing a property on the copy never
''' changes the original. CloneType wraps Clone with a cast to the class's own type, so callers get
''' a typed copy without casting the Object result themselves.
''' </summary>
<Serializable()> _
Public Class TaskEC2AllocateAddressClass
    Implements ICloneable

    Public Property Connection() As String

    ''' <summary>
    ''' MemberwiseClone copies the Connection reference; strings cannot change in place, so
    ''' reassigning it on the copy leaves this object untouched.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    ''' <summary>
    ''' Casts the Object from Clone back to this class; the cast holds because MemberwiseClone keeps
    ''' the runtime type.
    ''' </summary>
    Public Function CloneType() As TaskEC2AllocateAddressClass
        Return CType(Clone(), TaskEC2AllocateAddressClass)
    End Function
End Class

''' <summary>
''' Same shape as the allocate-address record: one Connection string, copied by MemberwiseClone in
''' Clone.
''' </summary>
<Serializable()> _
Public Class TaskEC2AssociateAddressClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2AssociateAddressClass
        Return CType(Clone(), TaskEC2AssociateAddressClass)
    End Function
End Class

''' <summary>
''' Connection has no initialiser, so it reads Nothing until set, unlike the Filter and InstanceId
''' defaults further down.
''' </summary>
<Serializable()> _
Public Class TaskEC2AttachVolumeClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2AttachVolumeClass
        Return CType(Clone(), TaskEC2AttachVolumeClass)
    End Function
End Class

''' <summary>
''' Usable by XmlSerializer as is: a public class with an implicit parameterless constructor and a
''' public read-write property.
''' </summary>
<Serializable()> _
Public Class TaskEC2AuthorizeSecurityGroupClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2AuthorizeSecurityGroupClass
        Return CType(Clone(), TaskEC2AuthorizeSecurityGroupClass)
    End Function
End Class

''' <summary>
''' Clone returns Object to satisfy ICloneable; CloneType gives the typed copy without a cast at the
''' call site.
''' </summary>
<Serializable()> _
Public Class TaskEC2CreateKeyPairClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2CreateKeyPairClass
        Return CType(Clone(), TaskEC2CreateKeyPairClass)
    End Function
End Class

''' <summary>
''' Another record holding only Connection, with the same cloning behaviour.
''' </summary>
<Serializable()> _
Public Class TaskEC2CreateSecurityGroupClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2CreateSecurityGroupClass
        Return CType(Clone(), TaskEC2CreateSecurityGroupClass)
    End Function
End Class

''' <summary>
''' Adds VolumeId and Description to Connection; all three strings start as Nothing, and
''' MemberwiseClone copies them in one step.
''' </summary>
<Serializable()> _
Public Class TaskEC2CreateSnapshotClass
    Implements ICloneable

    Public Property Connection() As String
    Public Property VolumeId() As String
    Public Property Description() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2CreateSnapshotClass
        Return CType(Clone(), TaskEC2CreateSnapshotClass)
    End Function
End Class

''' <summary>
''' Only Connection is stored here, and it is carried into each copy.
''' </summary>
<Serializable()> _
Public Class TaskEC2CreateVolumeClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2CreateVolumeClass
        Return CType(Clone(), TaskEC2CreateVolumeClass)
    End Function
End Class

''' <summary>
''' Connection-only record; reading Connection before assignment returns Nothing.
''' </summary>
<Serializable()> _
Public Class TaskEC2DeleteKeyPairClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DeleteKeyPairClass
        Return CType(Clone(), TaskEC2DeleteKeyPairClass)
    End Function
End Class

''' <summary>
''' Same single-field layout and shallow copy as the other Connection-only records.
''' </summary>
<Serializable()> _
Public Class TaskEC2DeleteSecurityGroupClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DeleteSecurityGroupClass
        Return CType(Clone(), TaskEC2DeleteSecurityGroupClass)
    End Function
End Class

''' <summary>
''' SnapshotId sits alongside Connection and is carried into every Clone copy.
''' </summary>
<Serializable()> _
Public Class TaskEC2DeleteSnapshotClass
    Implements ICloneable

    Public Property Connection() As String
    Public Property SnapshotId() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DeleteSnapshotClass
        Return CType(Clone(), TaskEC2DeleteSnapshotClass)
    End Function
End Class

''' <summary>
''' Holds Connection only; CloneType returns a new object with the same string reference.
''' </summary>
<Serializable()> _
Public Class TaskEC2DeleteVolumeClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DeleteVolumeClass
        Return CType(Clone(), TaskEC2DeleteVolumeClass)
    End Function
End Class

''' <summary>
''' Connection-only record, cloned with MemberwiseClone like the rest.
''' </summary>
<Serializable()> _
Public Class TaskEC2DetachVolumeClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DetachVolumeClass
        Return CType(Clone(), TaskEC2DetachVolumeClass)
    End Function
End Class

''' <summary>
''' Same shape as the associate-address record, one Connection string and a typed clone.
''' </summary>
<Serializable()> _
Public Class TaskEC2DisassociateAddressClass
    Implements ICloneable

    Public Property Connection() As String

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2DisassociateAddressClass
        Return CType(Clone(), TaskEC2DisassociateAddressClass)
    End Function
End Class

''' <summary>
''' InstanceId is the only field in this class that has a default.
''' </summary>
<Serializable()> _
Public Class TaskEC2LaunchInstanceClass
    Implements ICloneable

    Public Property Connection() As String
    ''' <summary>
    ''' Empty string rather than Nothing, so a caller can test Length or compare it before anything
    ''' is assigned.
    ''' </summary>
    Public Property InstanceId() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2LaunchInstanceClass
        Return CType(Clone(), TaskEC2LaunchInstanceClass)
    End Function
End Class

''' <summary>
''' First of four list records that pair Connection with a Filter string.
''' </summary>
<Serializable()> _
Public Class TaskEC2ListAddressClass
    Implements ICloneable

    Public Property Connection() As String
    ''' <summary>
    ''' Filter starts empty; the record only stores the text and never parses it.
    ''' </summary>
    Public Property Filter() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2ListAddressClass
        Return CType(Clone(), TaskEC2ListAddressClass)
    End Function
End Class

<Serializable()> _
Public Class TaskEC2ListInstancesClass
    Implements ICloneable

    Public Property Connection() As String
    ''' <summary>
    ''' Filter defaults to an empty string, as in TaskEC2ListAddressClass.
    ''' </summary>
    Public Property Filter() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2ListInstancesClass
        Return CType(Clone(), TaskEC2ListInstancesClass)
    End Function
End Class

<Serializable()> _
Public Class TaskEC2ListKeyPairClass
    Implements ICloneable

    Public Property Connection() As String
    ''' <summary>
    ''' Empty by default, so an unset filter is an empty string, not Nothing.
    ''' </summary>
    Public Property Filter() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2ListKeyPairClass
        Return CType(Clone(), TaskEC2ListKeyPairClass)
    End Function
End Class

<Serializable()> _
Public Class TaskEC2ListSecurityGroupsClass
    Implements ICloneable

    Public Property Connection() As String
    ''' <summary>
    ''' Same empty default as the other Filter properties; the clone shares this string.
    ''' </summary>
    Public Property Filter() As String = String.Empty

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEC2ListSecurityGroupsClass
        Return CType(Clone(), TaskEC2ListSecurityGroupsClass)
    End Function
End Class
