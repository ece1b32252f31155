Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' The user32 and kernel32 calls that finding and restoring windows use. They exist on Windows
''' only; elsewhere a call throws DllNotFoundException or EntryPointNotFoundException.
''' </summary>
Public NotInheritable Class WinAPI

    ''' <summary>
    ''' Called for each top-level window; returning False stops the enumeration.
    ''' </summary>
    Public Delegate Function EnumThreadWindowsCallback(ByVal hwnd As IntPtr, ByVal lParam As IntPtr) As Boolean

    Public Declare Function EnumWindows Lib "user32" (ByVal lpEnumFunc As EnumThreadWindowsCallback, ByVal lParam As IntPtr) As Boolean

    Public Declare Function GetTickCount Lib "kernel32" () As Integer

    Public Declare Function GetWindowPlacement Lib "user32" (ByVal hWnd As IntPtr, ByRef lpwndpl As WINDOWPLACEMENT) As Integer

    Public Declare Function SetWindowPlacement Lib "user32" (ByVal hWnd As IntPtr, ByRef lpwndpl As WINDOWPLACEMENT) As Integer

    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As HandleRef) As Boolean

    Public Declare Auto Function GetWindowTextLength Lib "user32" (ByVal hWnd As IntPtr) As Integer

    Public Declare Auto Function GetWindowText Lib "user32" (ByVal hWnd As IntPtr, ByVal lpString As StringBuilder, ByVal nMaxCount As Integer) As Integer

End Class
