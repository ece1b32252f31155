''' <summary>
''' A top-level window, found by its handle.
''' </summary>
Public Class WindowController
    Private _hwnd As IntPtr

    Public Sub New(ByVal hwnd As IntPtr)
        _hwnd = hwnd
    End Sub

    ''' <summary>
    ''' The window's title bar text; "" for a window without a title.
    ''' </summary>
    Public ReadOnly Property Title() As String
        Get
            Dim length As Integer = WinAPI.GetWindowTextLength(_hwnd)
            If length = 0 Then
                Return ""
            End If
            Dim text As New System.Text.StringBuilder(length + 1)
            WinAPI.GetWindowText(_hwnd, text, text.Capacity)
            Return text.ToString()
        End Get
    End Property
End Class
