''' <summary>
''' Enumerates top-level windows and collects the handles whose title matches the descriptor.
''' FindAll and FindFirst each reset the shared list and mode flag, then pass EnumWindowsCallback to
''' EnumWindows, which calls it once per window. The callback compares the title and, in first-only
''' mode, stops enumeration after the first match. Because the list and flag are instance fields,
''' one instance must not run two searches at the same time.
''' </summary>
Public Class WindowsLocator
    Private _descriptor As WindowDescriptor
    Private _list As List(Of IntPtr)
    Private _searchForAll As Boolean

    Public Sub New(ByVal descriptor As WindowDescriptor)
        _descriptor = descriptor
    End Sub

    Public Function FindAll() As List(Of IntPtr)
        _searchForAll = True
        _list = New List(Of IntPtr)
        Dim cb As New WinAPI.EnumThreadWindowsCallback(AddressOf EnumWindowsCallback)
        WinAPI.EnumWindows(cb, IntPtr.Zero)
        Return _list
    End Function

    Public Function FindFirst() As IntPtr
        _searchForAll = False
        _list = New List(Of IntPtr)
        Dim cb As New WinAPI.EnumThreadWindowsCallback(AddressOf EnumWindowsCallback)
        WinAPI.EnumWindows(cb, IntPtr.Zero)
        If _list.Count > 0 Then
            Return _list(0)
        End If
        ' A zero handle tells the caller that no window matched.
        Return IntPtr.Zero
    End Function

    Private Function EnumWindowsCallback(ByVal hwnd As IntPtr, ByVal lParam As IntPtr) As Boolean

        Dim [continue] As Boolean = True
        Dim wc As New WindowController(hwnd)
        Dim CurWinTitle As String = wc.Title

        ' Check if the title matches
        If _descriptor.UseWildcards Then
            If Not AlraLor.Wildcard.Match(_descriptor.TitlePattern, CurWinTitle, _descriptor.CaseSensitive) Then
                [continue] = False
            End If
        Else
            If _descriptor.CaseSensitive Then
                [continue] = (CurWinTitle = _descriptor.TitlePattern)
            Else
                ' Case-insensitive exact match, done by upper-casing both sides.
                [continue] = (CurWinTitle.ToUpper = _descriptor.TitlePattern.ToUpper)
            End If
        End If

        ' Window titles matches
        ' add it to the list
        If [continue] Then
            _list.Add(hwnd)
        End If

        ' If we're not searching for all windows
        If Not _searchForAll Then
            ' and we've found one
            If _list.Count > 0 Then
                ' Returning False makes EnumWindows stop, so FindFirst collects at most one
                ' handle.
                Return False
            End If
        End If

        Return True
    End Function

End Class
