''' <summary>
''' Describes which list of EC2 data to fetch: instances, regions, volumes or snapshots, defaulting
''' to instances. The connection is held both as an id string and as a ConnectionClass object, which
''' starts Nothing. Nothing in the class keeps those two in step, so a caller sets whichever one the
''' consumer reads.
''' </summary>
Public Class TaskEC2DataRequestClass

#Region "Variables"
    Private strConnectionId As String
    Private typConnection As ConnectionClass = Nothing
    Private typEC2RequestType As EC2RequestT = EC2RequestT.Instances
#End Region

    Public Enum EC2RequestT
        Instances
        Regions
        Volumes
        Snapshots
    End Enum

#Region "Public properties"
    Public Property ConnectionId As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Public Property Connection As ConnectionClass
        Get
            Return typConnection
        End Get
        Set(value As ConnectionClass)
            typConnection = value
        End Set
    End Property

    Public Property EC2RequestType As EC2RequestT
        Get
            Return typEC2RequestType
        End Get
        Set(value As EC2RequestT)
            typEC2RequestType = value
        End Set
    End Property
#End Region

End Class
