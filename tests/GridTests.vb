''' <summary>
''' The start, the key grid, and showing or hiding the obsolete rows.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    ''' <summary>
    ''' The settings file written below lists only VRtestA_Name, with its value as the element's
    ''' text in the form SaveSettings writes.
    ''' </summary>
    <Fact>
    Public Sub Start_opens_the_grid_on_TPs_values_and_ends_when_it_closes()
        File.WriteAllText(Path.Combine(Folder, "ValleRix_DATA", "ValleRix_DATA_Settings.xml"),
                          "<tp_RM><keys><key keyname=""VRtestA_Name"" keydesc=""the name"">alpha</key></keys></tp_RM>")
        Dim title As String = Nothing, keys As List(Of String) = Nothing
        RunProgram(Sub(grid)
                       title = grid.Text
                       ' Column 2 of the grid holds the key name.
                       keys = grid.DGV2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)).ToList()
                   End Sub)
        Assert.Equal("Show Registry Keys", title)
        Assert.Contains("VRtestA_Name", keys)
        ' VRtestC_Big is set only in the registry by the base class and is not in the settings
        ' file, so its row shows that the grid is built from TP's Settings values, not from that
        ' file.
        Assert.Contains("VRtestC_Big", keys)
    End Sub

    <Fact>
    Public Sub Start_without_GarvaNix_Apps_says_so_and_ends()
        Dim opened As Boolean = False
        ' HKCU\Software\GarvaNix is copied aside first because it must be deleted here. The
        ' Finally block needs the copy to put it back, ValleRix's location included.
        Using backup As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValleRixTestBackup")
            CopyTree(Registry.CurrentUser.OpenSubKey("Software\GarvaNix"), backup)
        End Using
        ' With this key gone, CommonStartupChecker returns 1. The start then reports the
        ' GarvaNix_Apps failure below instead of opening the grid.
        Registry.CurrentUser.DeleteSubKeyTree("Software\GarvaNix")
        Try
            Dim texts As List(Of String) = Nothing
            ' The second callback answers the one message box with OK. opened stays False unless
            ' the grid callback runs.
            RunProgram(Sub(grid) opened = True, Sub() texts = Answer("OK"))
            Assert.Equal({"ERROR: The common GarvaNix_Apps function has failed. Contact support"}, texts)
            Assert.False(opened)
        Finally
            Using garvaNix As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GarvaNix")
                CopyTree(Registry.CurrentUser.OpenSubKey("Software\ValleRixTestBackup"), garvaNix)
            End Using
            Registry.CurrentUser.DeleteSubKeyTree("Software\ValleRixTestBackup")
        End Try
    End Sub

    <Fact>
    Public Sub Start_without_the_data_folder_is_a_terminal_error()
        ' Removing the data folder also removes the note file the base class wrote, so the start
        ' cannot load its data.
        Directory.Delete(Path.Combine(Folder, "ValleRix_DATA"), True)
        Dim opened As Boolean = False
        Dim texts As List(Of String) = Nothing
        RunProgram(Sub(grid) opened = True, Sub() texts = Answer("OK"))
        Assert.StartsWith("Terminal Error!", texts.Single())
        Assert.False(opened)
    End Sub

    ''' <summary>
    ''' Copies every value with its kind, then each subkey, depth-first.
    ''' </summary>
    Private Sub CopyTree(ByVal source As RegistryKey, ByVal target As RegistryKey)
        For Each name As String In source.GetValueNames()
            ' DoNotExpandEnvironmentNames keeps ExpandString values such as %HOME%\TP as stored
            ' text, so the copy restores the same unexpanded value.
            target.SetValue(name, source.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), source.GetValueKind(name))
        Next
        For Each name As String In source.GetSubKeyNames()
            Using child As RegistryKey = target.CreateSubKey(name)
                CopyTree(source.OpenSubKey(name), child)
            End Using
        Next
    End Sub

End Class

Public Class KeyGridTests
    Inherits ProgramTest

    <Fact>
    Public Sub Grid_lists_each_value_sorted_by_key_with_its_note_and_hides_obsolete_notes()
        Dim rows As List(Of String()) = Nothing
        RunProgram(Sub(grid)
                       ' Only the VRtest values are kept, so other values in TP's Settings do not
                       ' shift the row positions checked below.
                       rows = grid.DGV2.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells(2).Value) Like "VRtest*").
                           Select(Function(r) {CStr(r.Cells(1).Value), CStr(r.Cells(2).Value), CStr(r.Cells(3).Value), CStr(r.Cells(4).Value), r.Visible.ToString()}).ToList()
                   End Sub)
        ' Columns are 1 the obsolete mark, 2 the name, 3 the value and 4 the note, and rows come
        ' sorted by name. The DWord 7 shows as "7" and the QWord 5000000000 as its decimal text.
        ' VRtestC_Big has an empty note because the note file has no entry for it.
        Assert.Equal({"", "VRtestA_Name", "alpha", "the name", "True"}, rows(0))
        Assert.Equal({"", "VRtestB_Count", "7", "how many", "True"}, rows(1))
        Assert.Equal({"", "VRtestC_Big", "5000000000", "", "True"}, rows(2))
        ' VRtestGone exists only in the note file, so the merge appends it with its stored value
        ' "old" and the mark "O", and its row starts hidden.
        Assert.Equal({"O", "VRtestGone", "old", "was removed", "False"}, rows(3))
    End Sub

    <Fact>
    Public Sub Grid_shows_binary_and_multi_string_values_as_text()
        AddArrayValues()
        Dim values As String() = Nothing
        RunProgram(Sub(grid) values = {Cell(grid, "VRtestE_Bytes", 3), Cell(grid, "VRtestF_Lines", 3)})
        ' BldSubKeyList turns the bytes 1, 2, 255 into "01-02-FF" and joins the two strings with
        ' CrLf.
        Assert.Equal({"01-02-FF", "a.txt" & vbCrLf & "b.txt"}, values)
    End Sub

    <Fact>
    Public Sub Alt_O_shows_the_obsolete_rows_and_again_hides_them()
        Dim seen As New List(Of Boolean)
        RunProgram(Sub(grid)
                       ' Each Alt+O flips the mark column and the obsolete rows together. The
                       ' first press shows both, and the second hides both again.
                       AltKey(grid, Keys.O)
                       seen.Add(grid.DGV2.Columns(1).Visible)
                       seen.Add(RowOf(grid, "VRtestGone").Visible)
                       AltKey(grid, Keys.O)
                       seen.Add(grid.DGV2.Columns(1).Visible)
                       seen.Add(RowOf(grid, "VRtestGone").Visible)
                   End Sub)
        Assert.Equal({True, True, False, False}, seen)
    End Sub

End Class
