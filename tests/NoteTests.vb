''' <summary>
''' Editing a note, saving the notes, closing without saving, deleting an obsolete row.
''' </summary>
Public Class NoteTests
    Inherits ProgramTest

    ''' <summary>
    ''' The editor's actions are set up first, so they are in place when the right click on Key's
    ''' note column (4) opens it. Apply keeps the text and Cancel drops it.
    ''' </summary>
    Private Sub EditInfo(ByVal grid As frmShowKeys, ByVal key As String, ByVal text As String, ByVal apply As Boolean)
        WhenOpen(Of frmEditInfo)(Sub(editor)
                                     editor.tbxINFO.Text = text
                                     If apply Then editor.cmbApply.PerformClick() Else editor.cmbCancelUpdate.PerformClick()
                                 End Sub)
        RightClick(grid, key, 4)
    End Sub

    <Fact>
    Public Sub Edit_info_applies_to_that_row_and_cancel_changes_nothing()
        Dim infos As New List(Of String)
        RunProgram(Sub(grid)
                       EditInfo(grid, "VRtestB_Count", "new note", True)
                       infos.Add(Cell(grid, "VRtestB_Count", 4))
                       ' This edit is cancelled, so the note stays "new note". VRtestA_Name's note
                       ' is untouched by either edit.
                       EditInfo(grid, "VRtestB_Count", "not this", False)
                       infos.Add(Cell(grid, "VRtestB_Count", 4))
                       infos.Add(Cell(grid, "VRtestA_Name", 4))
                   End Sub)
        Assert.Equal({"new note", "new note", "the name"}, infos)
    End Sub

    <Fact>
    Public Sub Save_and_close_writes_every_rows_note_and_the_next_start_shows_them()
        RunProgram(Sub(grid)
                       ' VRtestC_Big had no note, so saving must add an entry for it.
                       EditInfo(grid, "VRtestC_Big", "a big one", True)
                       grid.cmbSaveChanges.PerformClick()
                   End Sub)
        ' Only VRtest entries are compared, and they are sorted, so other keys in the file and the
        ' write order do not matter.
        Dim saved = XElement.Load(NotesFile).<keys>.<key>.Where(Function(k) k.@keyname Like "VRtest*").
            Select(Function(k) k.@keyname & "|" & k.@keyvalue & "|" & k.@keydesc).OrderBy(Function(s) s)
        ' Every row is saved with its value and note, the obsolete VRtestGone included, so its
        ' note survives to the next merge. The QWord is saved as its decimal text.
        Assert.Equal({"VRtestA_Name|alpha|the name", "VRtestB_Count|7|how many", "VRtestC_Big|5000000000|a big one", "VRtestGone|old|was removed"}, saved)
        Dim info As String = Nothing
        ' A new start merges the saved note back onto the registry value.
        RunProgram(Sub(grid) info = Cell(grid, "VRtestC_Big", 4))
        Assert.Equal("a big one", info)
    End Sub

    <Fact>
    Public Sub Close_without_saving_asks_after_a_change_and_No_keeps_the_grid()
        Dim before As String = File.ReadAllText(NotesFile)
        Dim texts As List(Of String) = Nothing, open As New List(Of Boolean)
        ' Without a change, closing asks nothing and the grid goes at once.
        RunProgram(Sub(grid)
                       grid.cmbJustQuit.PerformClick()
                       open.Add(grid.Visible)
                   End Sub)
        RunProgram(Sub(grid)
                       EditInfo(grid, "VRtestA_Name", "changed", True)
                       ' After an edit, each close asks. The first answer, No, keeps the grid
                       ' open; the second, Yes, closes it without saving.
                       texts = Answer("No", "Yes")
                       grid.cmbJustQuit.PerformClick()
                       open.Add(grid.Visible)
                       grid.cmbJustQuit.PerformClick()
                       open.Add(grid.Visible)
                   End Sub)
        Assert.Equal({False, True, False}, open)
        ' Two texts mean both closes asked, and the note file is left exactly as it was.
        Assert.Equal(2, texts.Count)
        Assert.StartsWith("There are un-saved changes.", texts(0))
        Assert.Equal(before, File.ReadAllText(NotesFile))
    End Sub

    ''' <summary>
    ''' The answer is queued before the Delete item is chosen, since choosing it raises the confirm
    ''' or refusal box. The right click is on the name column (2).
    ''' </summary>
    Private Function DeleteObsRow(ByVal grid As frmShowKeys, ByVal key As String, ByVal answer As String) As List(Of String)
        RightClick(grid, key, 2)
        Dim texts As List(Of String) = UI.Answer(answer)
        Choose(grid, grid.DeleteOBSrow)
        Return texts
    End Function

    <Fact>
    Public Sub Delete_obsolete_row_after_Yes_removes_it_from_the_grid_only()
        Dim before As String = File.ReadAllText(NotesFile)
        Dim texts As List(Of String) = Nothing, row As DataGridViewRow = Nothing
        RunProgram(Sub(grid)
                       ' Obsolete rows start hidden, so Alt+O shows VRtestGone before it is
                       ' right-clicked.
                       AltKey(grid, Keys.O)
                       texts = DeleteObsRow(grid, "VRtestGone", "Yes")
                       row = RowOf(grid, "VRtestGone")
                   End Sub)
        Assert.Equal({"Are you sure you want to delete: VRtestGone?"}, texts)
        Assert.Null(row)
        ' The row goes from the grid only; the note file keeps its entry because nothing was
        ' saved.
        Assert.Equal(before, File.ReadAllText(NotesFile))
    End Sub

    <Fact>
    Public Sub Delete_obsolete_row_refuses_a_row_that_is_not_obsolete()
        Dim texts As List(Of String) = Nothing, row As DataGridViewRow = Nothing
        RunProgram(Sub(grid)
                       AltKey(grid, Keys.O)
                       ' The obsolete row is right-clicked and its menu closed first. The refusal
                       ' must then come from the later right click on VRtestA_Name, not from the
                       ' row picked before.
                       RightClick(grid, "VRtestGone", 2)
                       grid.CMS.Close()
                       ' Obsolete rows are hidden again before the non-obsolete row is tried.
                       AltKey(grid, Keys.O)
                       texts = DeleteObsRow(grid, "VRtestA_Name", "OK")
                       row = RowOf(grid, "VRtestA_Name")
                   End Sub)
        Assert.Equal({"Cannot delete a non-OBS row"}, texts)
        Assert.NotNull(row)
    End Sub

End Class
