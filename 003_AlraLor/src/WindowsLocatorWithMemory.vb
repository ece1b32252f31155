''' <summary>
''' Caches the first handle found per descriptor hash, so later lookups skip enumeration.
''' </summary>
Public Class WindowsLocatorWithMemory
    Public Sub New()
        _HashTable = New Hashtable
    End Sub

    Private _HashTable As Hashtable

    Public Function FindWindow(ByVal descriptor As AlraLor.WindowDescriptor) As IntPtr
        Dim code As Integer = descriptor.GetHashCode

        If _HashTable.Contains(code) Then
            Return _HashTable(code)
        Else
            Dim wl As New AlraLor.WindowsLocator(descriptor)
            Dim previousHandle As IntPtr = wl.FindFirst
            ' Misses are not cached, so a window not found yet is searched for again next time.
            If previousHandle <> IntPtr.Zero Then
                _HashTable(code) = previousHandle
            End If
            Return (previousHandle)
        End If

    End Function
End Class
