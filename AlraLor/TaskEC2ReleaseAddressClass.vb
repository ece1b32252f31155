''' <summary>
''' Holds serializable settings whose only field is the connection string, which starts Nothing.
''' Clone makes a memberwise copy of that single string field.
''' </summary>
<Serializable()> _
Public Class TaskEC2ReleaseAddressClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String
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


#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskEC2ReleaseAddressClass
        Return Me.Clone
    End Function
End Class
