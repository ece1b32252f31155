' Stand-in for Windows Installer's msiexec.exe, a host that doesn't exist here. It takes
' "/x {product code}" and removes that product's entry under the registry's Uninstall key, which
' is what the programs here see of an uninstall; a product without an entry gets Windows
' Installer's "unknown product" code, 1605.
Imports Microsoft.Win32

Module Msiexec

    Private Const ERROR_UNKNOWN_PRODUCT As Integer = 1605
    Private Const ERROR_INVALID_COMMAND_LINE As Integer = 1639

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 OrElse Not args(0).Equals("/x", StringComparison.OrdinalIgnoreCase) Then
            Return ERROR_INVALID_COMMAND_LINE
        End If
        Dim productCode As String = args(1)
        Using uninstall As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", True)
            If uninstall Is Nothing Then Return ERROR_UNKNOWN_PRODUCT
            For Each entry As String In uninstall.GetSubKeyNames()
                Using product As RegistryKey = uninstall.OpenSubKey(entry)
                    If entry.Equals(productCode, StringComparison.OrdinalIgnoreCase) OrElse CStr(product.GetValue("UninstallString", "")).IndexOf(productCode, StringComparison.OrdinalIgnoreCase) >= 0 Then
                        uninstall.DeleteSubKeyTree(entry)
                        Return 0
                    End If
                End Using
            Next
        End Using
        Return ERROR_UNKNOWN_PRODUCT
    End Function

End Module
