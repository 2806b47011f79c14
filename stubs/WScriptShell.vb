' Stand-in for the Windows Script Host shell (COM ProgId "WScript.Shell"), which Mono cannot
' create. CreateObject("WScript.Shell") finds this class by its ProgId. It holds only the member
' MyRegistry.RegisterTrust calls, working on the real registry, for HKEY_CURRENT_USER names only.
Imports Microsoft.Win32

<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    Private Const HKCU As String = "HKEY_CURRENT_USER\"

    ''' <summary>
    ''' Writes the named value, creating its key. type is "REG_SZ" or "REG_DWORD".
    ''' </summary>
    Public Sub RegWrite(ByVal name As String, ByVal value As Object, ByVal type As String)
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath(name))
        Select Case type
            Case "REG_SZ"
                key.SetValue(ValueName(name), CStr(value), RegistryValueKind.String)
            Case "REG_DWORD"
                key.SetValue(ValueName(name), CInt(value), RegistryValueKind.DWord)
            Case Else
                Throw New NotSupportedException(type)
        End Select
    End Sub

    ' "HKEY_CURRENT_USER\Software\A\B" is key "Software\A" and value "B".
    Private Function KeyPath(ByVal name As String) As String
        If Not name.StartsWith(HKCU, StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException(name)
        Return name.Substring(HKCU.Length, name.LastIndexOf("\") - HKCU.Length)
    End Function

    Private Function ValueName(ByVal name As String) As String
        Return name.Substring(name.LastIndexOf("\") + 1)
    End Function
End Class
