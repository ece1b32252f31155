''' <summary>
''' Carries a single Long challenge value, 0 until set, with no logic of its own.
''' </summary>
Public Class ScanClass

#Region "Variables - Public"
    Private lngChallenge As Long
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Challenge() As Long
        Get
            Return lngChallenge
        End Get
        Set(ByVal value As Long)
            lngChallenge = value
        End Set
    End Property
#End Region 'Properties - Public

End Class
