' Adds a snapshot name, a destination path and a full-clone flag to the inherited settings, and
' copies itself memberwise.
Imports System.Xml.Serialization
Public Class TaskVMWareCloneVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Private strSnapshotName As String
    Property SnapshotName() As String
        Get
            Return strSnapshotName
        End Get
        Set(value As String)
            strSnapshotName = value
        End Set
    End Property

    Private strDestinationPath As String
    Property DestinationPath() As String
        Get
            Return strDestinationPath
        End Get
        Set(value As String)
            strDestinationPath = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Private bolFullClone As Boolean
    Property FullClone() As Boolean
        Get
            Return bolFullClone
        End Get
        Set(value As Boolean)
            bolFullClone = value
        End Set
    End Property

    ''' <summary>
    ''' The three own fields are strings and a Boolean, so they are independent in the copy;
    ''' inherited fields are copied the same shallow way.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVMWareCloneVMClass
        Return CType(Me.Clone(), TaskVMWareCloneVMClass)
    End Function
End Class
