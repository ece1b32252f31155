''' <summary>
''' Caches the first handle found per descriptor, so later lookups skip enumeration. A copy of the
''' descriptor is the key, so descriptors whose hashes meet still find their own window.
''' </summary>
Public Class WindowsLocatorWithMemory
    Public Sub New()
        _HashTable = New Hashtable
    End Sub

    Private _HashTable As Hashtable

    Public Function FindWindow(ByVal descriptor As AlraLor.WindowDescriptor) As IntPtr
        Dim key As Object = descriptor.Clone

        If _HashTable.Contains(key) Then
            Return _HashTable(key)
        Else
            Dim wl As New AlraLor.WindowsLocator(descriptor)
            Dim previousHandle As IntPtr = wl.FindFirst
            ' Misses are not cached, so a window not found yet is searched for again next time.
            If previousHandle <> IntPtr.Zero Then
                _HashTable(key) = previousHandle
            End If
            Return (previousHandle)
        End If

    End Function
End Class
