' Stand-in for the maker's common GarvaNix_Apps library, which can't be had here. It is compiled
' into ValleRix and holds only the two members that frmMAIN calls; both read HKCU\Software\GarvaNix.

Public Module GarvaNix_Apps

    ''' <summary>
    ''' 0 when HKCU\Software\GarvaNix exists, 1 when it doesn't.
    ''' </summary>
    Public Function CommonStartupChecker() As Integer
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\GarvaNix")
            If key Is Nothing Then Return 1
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' Value ValueName of HKCU\Software\GarvaNix\AppName, or Nothing where either is missing.
    ''' </summary>
    Public Function CommonGetGarvaNixValue(ByVal ValueName As String, ByVal AppName As String) As String
        Return CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\GarvaNix\" & AppName, ValueName, Nothing))
    End Function

End Module
