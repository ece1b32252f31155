''' <summary>
''' Holds the serializable settings for listing snapshots: a connection string and a filter that
''' defaults to String.Empty. Clone is memberwise, and both fields are immutable strings, so the
''' copy shares no state that can be changed in place.
''' </summary>
<Serializable()> _
Public Class TaskEC2ListSnapshotsClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String
    Private strFilter As String = String.Empty
#End Region

#Region "Public Properties"
    Public Property Connection As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Public Property Filter As String
        Get
            Return strFilter
        End Get
        Set(ByVal value As String)
            strFilter = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskEC2ListSnapshotsClass
        Return Me.Clone
    End Function
End Class
