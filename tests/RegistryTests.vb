''' <summary>
''' Changing, deleting and adding a value in TP's Settings.
''' </summary>
Public Class ChangeValueTests
    Inherits ProgramTest

    ''' <summary>
    ''' Opens Change Value on the row of Key and enters NewValue (Nothing: CANCEL); gives back the
    ''' dialog's kind and current value, and the message boxes' texts.
    ''' </summary>
    Private Function ChangeValue(ByVal grid As frmShowKeys, ByVal key As String, ByVal newValue As String) As List(Of String)
        ' One OK is queued for whatever message box follows the dialog. The returned list puts the
        ' dialog's kind label and old value first, so a message text, if any, is at index 2.
        Dim texts As List(Of String) = Answer("OK")
        Dim shown As New List(Of String)
        WhenOpen(Of frmGetNewKeyVALUE)(Sub(dialog)
                                           shown.Add(dialog.lblKIND.Text)
                                           shown.Add(dialog.tbxOldValue.Text)
                                           dialog.tbxNEW.Text = newValue
                                           ' Nothing for newValue presses Cancel. Any other text,
                                           ' the empty string included, presses OK.
                                           If newValue Is Nothing Then dialog.cmbCancel.PerformClick() Else dialog.cmbOK.PerformClick()
                                       End Sub)
        ' The right click is on the value column (3) before the Change Value item is chosen.
        RightClick(grid, key, 3)
        Choose(grid, grid.ChangeValueInREGISTRYToolStripMenuItem)
        Return shown.Concat(texts).ToList()
    End Function

    <Fact>
    Public Sub Change_value_writes_the_same_kind_and_the_grid_shows_it()
        Dim seen As List(Of String) = Nothing, value As String = Nothing
        RunProgram(Sub(grid)
                       seen = ChangeValue(grid, "VRtestB_Count", "12")
                       value = Cell(grid, "VRtestB_Count", 3)
                   End Sub)
        ' The label shows the text form of the value kind, here DWORD, and the old value is the
        ' decimal text "7".
        Assert.Equal({"(ValueKind = 'DWORD' - this cannot be changed)", "7"}, seen.Take(2))
        ' A DWord reads back as an Integer, so the typed "12" must have been written as the number
        ' 12, not as a string.
        Assert.Equal(12, Setting("VRtestB_Count"))
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsPath)
            ' The value kind stays DWord after the change.
            Assert.Equal(RegistryValueKind.DWord, settings.GetValueKind("VRtestB_Count"))
        End Using
        Assert.Equal("12", value)
    End Sub

    ''' <summary>
    ''' For Binary, "0A-0B" is read as hex bytes 10 and 11. For MultiString, a bare LF splits "x"
    ''' and "y", while the old value shows the two strings joined with CrLf.
    ''' </summary>
    <Theory>
    <InlineData("VRtestE_Bytes", "BINARY", "01-02-FF", "0A-0B", New Byte() {10, 11})>
    <InlineData("VRtestF_Lines", "MULTISTRING", "a.txt" & vbCrLf & "b.txt", "x" & vbLf & "y", New String() {"x", "y"})>
    Public Sub Change_value_of_a_binary_or_multi_string_value_keeps_its_kind(ByVal key As String, ByVal kind As String, ByVal old As String, ByVal newValue As String, ByVal expected As Object)
        AddArrayValues()
        Dim seen As List(Of String) = Nothing, value As String = Nothing
        RunProgram(Sub(grid)
                       seen = ChangeValue(grid, key, newValue)
                       value = Cell(grid, key, 3)
                   End Sub)
        Assert.Equal({"(ValueKind = '" & kind & "' - this cannot be changed)", old}, seen.Take(2))
        ' The registry must hold an array of the value's own kind, not a string.
        Assert.Equal(expected, Setting(key))
        ' The grid cell shows the text as typed, bare LF included, rather than the value read back
        ' and rejoined with CrLf.
        Assert.Equal(newValue, value)
    End Sub

    ''' <summary>
    ''' An empty value is refused before anything is written. "abc" cannot become a DWord, so it
    ''' fails with the Ut-oh message.
    ''' </summary>
    <Theory>
    <InlineData("", "No 'New Value' entered; Change cancelled")>
    <InlineData("abc", "Ut-oh")>
    Public Sub Change_value_refuses_an_empty_or_unfit_value(ByVal newValue As String, ByVal message As String)
        Dim seen As List(Of String) = Nothing
        RunProgram(Sub(grid) seen = ChangeValue(grid, "VRtestB_Count", newValue))
        ' Index 2 is the first message box text after the dialog's kind label and old value.
        Assert.StartsWith(message, seen(2))
        ' Either way the registry keeps its DWord 7.
        Assert.Equal(7, Setting("VRtestB_Count"))
    End Sub

    <Fact>
    Public Sub Change_value_cancel_changes_nothing()
        Dim seen As List(Of String) = Nothing, value As String = Nothing
        RunProgram(Sub(grid)
                       seen = ChangeValue(grid, "VRtestA_Name", Nothing)
                       value = Cell(grid, "VRtestA_Name", 3)
                   End Sub)
        ' Only the kind label and old value are in the list, so Cancel raised no message box.
        Assert.Equal(2, seen.Count)
        Assert.Equal("alpha", Setting("VRtestA_Name"))
        Assert.Equal("alpha", value)
    End Sub

    <Fact>
    Public Sub Change_value_of_a_value_gone_from_the_registry_is_cancelled()
        Dim seen As List(Of String) = Nothing
        RunProgram(Sub(grid)
                       ' The value is deleted after the grid was built, so its row is still there
                       ' to right-click.
                       Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsPath, True)
                           settings.DeleteValue("VRtestA_Name")
                       End Using
                       seen = ChangeValue(grid, "VRtestA_Name", "beta")
                   End Sub)
        Assert.Equal("KEY: 'VRtestA_Name' not found in TP Registry; Change cancelled", seen(2))
        ' The cancelled change does not create the value again.
        Assert.Null(Setting("VRtestA_Name"))
    End Sub

End Class

Public Class DeleteValueTests
    Inherits ProgramTest

    ''' <summary>
    ''' Runs once for the QWord VRtestC_Big and once for the Binary VRtestE_Bytes, so deletion is
    ''' checked for both kinds.
    ''' </summary>
    <Theory>
    <InlineData("VRtestC_Big")>
    <InlineData("VRtestE_Bytes")>
    Public Sub Delete_value_after_Yes_removes_it_from_the_registry_and_the_grid(ByVal key As String)
        AddArrayValues()
        Dim texts As List(Of String) = Nothing, row As DataGridViewRow = Nothing
        RunProgram(Sub(grid)
                       ' Yes answers the confirm box and OK answers the success box that follows,
                       ' so texts(1) holds the success text.
                       texts = Answer("Yes", "OK")
                       ' The right click is on the name column (2).
                       RightClick(grid, key, 2)
                       Choose(grid, grid.DeleteKeyFromTPREGISTRYToolStripMenuItem)
                       row = RowOf(grid, key)
                   End Sub)
        Assert.Equal("Delete successsful", texts(1))
        Assert.Null(Setting(key))
        ' The value is gone from TP's Settings, and its row is gone from the grid.
        Assert.Null(row)
    End Sub

End Class

Public Class AddValueTests
    Inherits ProgramTest

    ''' <summary>
    ''' Alt+N, then Add Key with Name, Value and the kind's radio button, then Exit; gives back the
    ''' dialog's message line and the message boxes' texts.
    ''' </summary>
    Private Function AddKey(ByVal grid As frmShowKeys, ByVal name As String, ByVal value As String, ByVal kind As String) As List(Of String)
        ' One OK is queued for a message box. The returned list starts with the dialog's message
        ' line after Add Key, so a message box text, if any, is at index 1.
        Dim texts As List(Of String) = Answer("OK")
        Dim seen As New List(Of String)
        WhenOpen(Of frmAddRegistryKey)(Sub(dialog)
                                           dialog.tbxKeyName.Text = name
                                           dialog.tbxKeyValue.Text = value
                                           ' The kind picks the radio button by name; for example,
                                           ' "EXPAND_SZ" gives rbREG_EXPAND_SZ.
                                           CType(dialog.Panel1.Controls("rbREG_" & kind), RadioButton).Checked = True
                                           dialog.cmbAddKey.PerformClick()
                                           seen.Add(dialog.lblmsg.Text)
                                           dialog.cmbExit.PerformClick()
                                       End Sub)
        ' Alt+N on the grid opens the Add Key dialog whose actions were set up above.
        AltKey(grid, Keys.N)
        Return seen.Concat(texts).ToList()
    End Function

    <Fact>
    Public Sub Add_value_writes_it_with_its_kind_and_adds_a_selected_row()
        Dim seen As List(Of String) = Nothing, info As String = Nothing, selected As Boolean
        RunProgram(Sub(grid)
                       seen = AddKey(grid, "VRtestD_New", "%HOME%", "EXPAND_SZ")
                       info = Cell(grid, "VRtestD_New", 4)
                       selected = RowOf(grid, "VRtestD_New").Selected
                   End Sub)
        ' A single entry means no message box came up.
        Assert.Single(seen)
        Assert.StartsWith("'VRtestD_New' set to a VALUE of: '%HOME% And a type of: ExpandedString'", seen(0))
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsPath)
            Assert.Equal(RegistryValueKind.ExpandString, settings.GetValueKind("VRtestD_New"))
            ' DoNotExpandEnvironmentNames reads %HOME% as stored, so the check shows it was
            ' written as ExpandString text and not expanded first.
            Assert.Equal("%HOME%", settings.GetValue("VRtestD_New", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
        End Using
        ' The new row's note is "[newly added]" followed, in brackets, by a stamp of two, two and
        ' four digits, "---" and more text.
        Assert.Matches("^\[newly added\] \(\d\d-\d\d-\d{4}---.+\)$", info)
        Assert.True(selected)
    End Sub

    ''' <summary>
    ''' A missing name or value is reported only in the dialog's message line, with no message box
    ''' and nothing written.
    ''' </summary>
    <Theory>
    <InlineData("", "1", "No KEY NAME entered")>
    <InlineData("VRtestD_New", "", "No key VALUE entered")>
    Public Sub Add_value_needs_a_name_and_a_value(ByVal name As String, ByVal value As String, ByVal message As String)
        Dim seen As List(Of String) = Nothing
        RunProgram(Sub(grid) seen = AddKey(grid, name, value, "DWORD"))
        Assert.Equal({message}, seen)
        Assert.Null(Setting("VRtestD_New"))
    End Sub

    ''' <summary>
    ''' BINARY text "01-02-FF" becomes the bytes 1, 2, 255. MULTI_SZ text of one line becomes a
    ''' one-element array.
    ''' </summary>
    <Theory>
    <InlineData("BINARY", "01-02-FF", New Byte() {1, 2, 255})>
    <InlineData("MULTI_SZ", "a.txt", New String() {"a.txt"})>
    Public Sub Add_value_of_a_binary_or_multi_string_kind_writes_that_kind(ByVal kind As String, ByVal value As String, ByVal expected As Object)
        Dim seen As List(Of String) = Nothing
        RunProgram(Sub(grid) seen = AddKey(grid, "VRtestD_New", value, kind))
        Assert.Single(seen)
        Assert.Equal(expected, Setting("VRtestD_New"))
    End Sub

    <Fact>
    Public Sub Add_value_refuses_a_name_already_there()
        Dim seen As List(Of String) = Nothing
        RunProgram(Sub(grid) seen = AddKey(grid, "VRtestA_Name", "beta", "SZ"))
        ' Index 1 is the message box text after the dialog's message line, and the existing value
        ' keeps "alpha".
        Assert.Equal("KEY: 'VRtestA_Name' already exists in TP Registry Settings; ADD cancelled", seen(1))
        Assert.Equal("alpha", Setting("VRtestA_Name"))
    End Sub

    <Fact>
    Public Sub Add_value_refuses_a_value_that_does_not_fit_its_kind()
        Dim seen As List(Of String) = Nothing
        ' "abc" cannot be a DWord, so a message box starting with Ut-oh comes up and no value is
        ' written.
        RunProgram(Sub(grid) seen = AddKey(grid, "VRtestD_New", "abc", "DWORD"))
        Assert.StartsWith("Ut-oh", seen(1))
        Assert.Null(Setting("VRtestD_New"))
    End Sub

End Class
