' Stand-in for TP, the host program, and for the GarvaNix_Apps install. Like TP when it starts, it
' writes each of its default Settings values that is missing; like the install, it records the
' folder it is given as ValleRix's location (loc).
' Use: mono TP.exe <ValleRix folder>

Module TP

    Sub Main(ByVal args() As String)
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SyreTra\SyreTra\Settings")
            SetDefault(settings, "AutoSaveMinutes", 10, RegistryValueKind.DWord)
            SetDefault(settings, "LastRunTicks", 0L, RegistryValueKind.QWord)
            SetDefault(settings, "UserName", "user", RegistryValueKind.String)
            SetDefault(settings, "DataFolder", "%HOME%\TP", RegistryValueKind.ExpandString)
        End Using
        If args.Length > 0 Then
            Using app As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GarvaNix\ValleRix")
                app.SetValue("loc", IO.Path.GetFullPath(args(0)))
            End Using
        End If
    End Sub

    Private Sub SetDefault(ByVal settings As RegistryKey, ByVal name As String, ByVal value As Object, ByVal kind As RegistryValueKind)
        If settings.GetValue(name) Is Nothing Then settings.SetValue(name, value, kind)
    End Sub

End Module
