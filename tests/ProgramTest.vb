' The tests share the registry and the program's module state, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets TP values of its own (named VRtest...) in TP's Settings, a ValleRix folder of its
''' own with a note file, and ValleRix's location pointed at it; all of it goes again afterwards.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const SettingsPath As String = "Software\SyreTra\SyreTra\Settings"
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ValleRixTest" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly NotesFile As String = Path.Combine(Folder, "ValleRix_DATA", "RegVarDescs.xml")
    Private ReadOnly OldLoc As Object
    Private ReadOnly NewKeys As New List(Of String)

    Sub New()
        Directory.CreateDirectory(Path.GetDirectoryName(NotesFile))
        File.WriteAllText(NotesFile, "<RVdescs><keys>" &
                          "<key keyname=""VRtestA_Name"" keyvalue=""alpha"" keydesc=""the name"" />" &
                          "<key keyname=""VRtestB_Count"" keyvalue=""7"" keydesc=""how many"" />" &
                          "<key keyname=""VRtestGone"" keyvalue=""old"" keydesc=""was removed"" />" &
                          "</keys></RVdescs>")
        For Each key As String In {"Software\SyreTra", "Software\GarvaNix"}
            If Registry.CurrentUser.OpenSubKey(key) Is Nothing Then NewKeys.Add(key)
        Next
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsPath)
            settings.SetValue("VRtestB_Count", 7, RegistryValueKind.DWord)
            settings.SetValue("VRtestA_Name", "alpha", RegistryValueKind.String)
            settings.SetValue("VRtestC_Big", 5000000000L, RegistryValueKind.QWord)
        End Using
        Using app As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GarvaNix\ValleRix")
            OldLoc = app.GetValue("loc")
            app.SetValue("loc", Folder)
        End Using
    End Sub

    ''' <summary>
    ''' Adds a Binary value (01-02-FF) and a MultiString value (a.txt, b.txt) to TP's Settings.
    ''' </summary>
    Protected Sub AddArrayValues()
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsPath, True)
            settings.SetValue("VRtestE_Bytes", New Byte() {1, 2, 255}, RegistryValueKind.Binary)
            settings.SetValue("VRtestF_Lines", {"a.txt", "b.txt"}, RegistryValueKind.MultiString)
        End Using
    End Sub

    Function Setting(ByVal name As String) As Object
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsPath)
            Return settings.GetValue(name)
        End Using
    End Function

    Function Cell(ByVal grid As frmShowKeys, ByVal key As String, ByVal column As Integer) As String
        Return CStr(RowOf(grid, key).Cells(column).Value)
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsPath)
            For Each name As String In settings.GetValueNames().Where(Function(n) n.StartsWith("VRtest"))
                settings.DeleteValue(name)
            Next
        End Using
        Using app As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GarvaNix\ValleRix")
            If OldLoc Is Nothing Then app.DeleteValue("loc", False) Else app.SetValue("loc", OldLoc)
        End Using
        For Each key As String In NewKeys
            Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Next
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
    End Sub

End Class
