' Waits up to five seconds for a described window, then applies any saved placement and brings the
' window forward, once per handle: handles already done are kept in a List(Of IntPtr) under the
' context key "Restored Windows".
Imports System.Runtime.InteropServices
Imports System.Threading

Public Class RestoreWindowInstruction
  Inherits PlayerInstruction

  Private targetWindow As WindowDescriptor

  Private savedState As WindowState

  Public Sub New(ByVal targetWindow As WindowDescriptor, ByVal windowState As WindowState)
    Me.targetWindow = targetWindow
    Me.savedState = windowState
  End Sub

  Public Overrides Sub Execute(ByVal context As IDictionary)
    ' The list is created on first use, so every later instruction sharing this context sees the
    ' same list.
    If Not context.Contains("Restored Windows") Then
      context("Restored Windows") = New List(Of IntPtr)
    End If
    Dim hwnd As IntPtr
    Dim restoredWindows As List(Of IntPtr) = CType(context("Restored Windows"), List(Of IntPtr))
    Dim startTime As Integer = WinAPI.GetTickCount()
    ' Retries every 500 ms, about ten times, with a fresh locator on each pass.
    Do While WinAPI.GetTickCount() - startTime < 5000
      Dim locator As New WindowsLocator(Me.targetWindow)
      hwnd = locator.FindFirst()
      If Not hwnd = IntPtr.Zero Then
        Exit Do
      End If
      Thread.Sleep(500)
    Loop
    If hwnd = IntPtr.Zero Then
      Throw New WindowNotFoundException(Me.targetWindow)
    End If
    If Not restoredWindows.Contains(hwnd) Then
      If Not Me.savedState Is Nothing Then
        Me.RestoreWindowState(hwnd)
      End If
      Dim data As New HandleRef(Nothing, hwnd)
      WinAPI.SetForegroundWindow(data)
      restoredWindows.Add(hwnd)
    End If
  End Sub

  Private Sub RestoreWindowState(ByVal hwnd As IntPtr)
    ' GetWindowPlacement needs Length set to the structure size before the call; the placement is
    ' changed only if that read succeeds (returns non-zero).
    Dim length As Integer = Marshal.SizeOf(GetType(WINDOWPLACEMENT))
    Dim result As Integer = 0
    Dim lpwndpl As New WINDOWPLACEMENT
    lpwndpl.Length = length
    result = WinAPI.GetWindowPlacement(hwnd, lpwndpl)
    If Not result = 0 Then
      lpwndpl.rcNormalPosition.left = Me.savedState.Location.X
      lpwndpl.rcNormalPosition.top = Me.savedState.Location.Y
      ' The edges come from location plus size: location (100, 50) and size 800 by 600 give right
      ' 900 and bottom 650.
      lpwndpl.rcNormalPosition.right = Me.savedState.Location.X + Me.savedState.NormalSize.Width
      lpwndpl.rcNormalPosition.bottom = Me.savedState.Location.Y + Me.savedState.NormalSize.Height
      lpwndpl.showCmd = Me.savedState.State
      result = WinAPI.SetWindowPlacement(hwnd, lpwndpl)
    End If
  End Sub
End Class
