''' <summary>
''' Keeps a named list of exit codes together with a dictionary from code number to entry, which
''' serves as a lookup index over the same objects. The index is left out of XML, so after loading,
''' or after replacing the list, it is empty or stale until Refill rebuilds it from the list. Clone
''' produces a deep copy whose index points into the copied list, and Dispose empties and releases
''' both collections.
''' </summary>
Public Class ExitCodeCollectionClass
    Implements ICloneable
    Implements IDisposable

#Region "Variables - Public"
    'ExitCodeCollectionClass class
    Private strId As String = Guid.NewGuid.ToString
    Private strName As String
    Private lstExitCodes As New List(Of ExitCodeClass)
    Private dicExitCodesIndex As New Dictionary(Of Integer, ExitCodeClass)
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property ExitCodes() As List(Of ExitCodeClass)
        Get
            Return lstExitCodes
        End Get
        Set(ByVal value As List(Of ExitCodeClass))
            lstExitCodes = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the index out of serialized XML, so it must be rebuilt with Refill after
    ''' deserialization.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> Public Property ExitCodesIndex() As Dictionary(Of Integer, ExitCodeClass)
        Get
            Return dicExitCodesIndex
        End Get
        Set(ByVal value As Dictionary(Of Integer, ExitCodeClass))
            dicExitCodesIndex = value
        End Set
    End Property

#End Region 'Properties - Public


#Region "ICloneable Members"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim objECC As ExitCodeCollectionClass = DirectCast(Me.MemberwiseClone, ExitCodeCollectionClass)

        objECC.ExitCodes = New List(Of ExitCodeClass)
        For Each ec As ExitCodeClass In Me.ExitCodes
            objECC.ExitCodes.Add(ec.CloneType)
        Next ec

        objECC.ExitCodesIndex = New Dictionary(Of Integer, ExitCodeClass)
        ' Index entries point at the matching list copies; an index entry that is not in the list
        ' gets its own copy.
        For Each ec As ExitCodeClass In Me.ExitCodesIndex.Values
            ' Is compares references, so the match is the same object, not merely an entry with
            ' the same code.
            Dim intPos As Integer = Me.ExitCodes.FindIndex(Function(x) x Is ec)
            ' The key is read from the entry's current Code, not from the key it had in the source
            ' index.
            objECC.ExitCodesIndex.Add(ec.Code, If(intPos >= 0, objECC.ExitCodes(intPos), ec.CloneType))
        Next ec

        Return objECC
    End Function

    ''' <summary>
    ''' Rebuilds the index from the list and keeps the first entry for each code. For example,
    ''' entries with codes 0, 1, 0 give an index of {0, 1} pointing at the first two, and the third
    ''' is removed from the list.
    ''' </summary>
    Public Sub Refill()
        dicExitCodesIndex.Clear()

        If lstExitCodes.Count > 0 Then
            ' Duplicates are gathered first and removed after the loop, because removing from a
            ' List while a For Each runs over it throws.
            Dim lstDuplicateExitCodes As New List(Of ExitCodeClass)
            For Each ec As ExitCodeClass In ExitCodes
                If Not ExitCodesIndex.ContainsKey(ec.Code) Then
                    ExitCodesIndex.Add(ec.Code, ec)
                Else
                    'Duplicate, remove it
                    lstDuplicateExitCodes.Add(ec)
                End If
            Next ec

            For Each ec As ExitCodeClass In lstDuplicateExitCodes
                ' Remove matches by Equals, which ExitCodeClass does not override, so the
                ' duplicate object itself is removed rather than the first entry with that code.
                ExitCodes.Remove(ec)
            Next ec
        End If
    End Sub

    Public Function CloneType() As ExitCodeCollectionClass
        Return DirectCast(Clone, ExitCodeCollectionClass)
    End Function

#End Region 'ICloneable Members



#Region "IDisposable Support"
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Both properties are Nothing afterwards, so Clone and Refill must not be called
                ' on a disposed instance, since both read these collections.
                Me.ExitCodesIndex.Clear()
                Me.ExitCodesIndex = Nothing

                Me.ExitCodes.Clear()
                Me.ExitCodes = Nothing
            End If
        End If
        ' Set even when disposing is False, so a later call does nothing either way.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region 'IDisposable Support
End Class
