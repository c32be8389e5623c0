' Shows the shared TP_RegKeys list in the DGV2 grid and lets the user edit descriptions, remove
' obsolete ("O") entries, add keys, and change or delete values under the "settings" subkey of
' TP_KEY. Each edit first changes TP_RegKeys or the registry, then rebuilds the grid from the
' list, sorts it by key name (column 2) and reselects SelectedRow. SetBottomLabel shows a wait
' banner around each rebuild. DataChanged records unsaved changes; only the save button calls
' SaveINFODescs, and quitting asks for confirmation while DataChanged is true.
Imports Microsoft.Win32

Public Class frmShowKeys

#Region "GLOBALS"

    ''' <summary>
    ''' Row index of the last row the user clicked. Every action handler reads it, and it is
    ''' restored after each rebuild and sort.
    ''' </summary>
    Private SelectedRow As Integer
    Private SelectedCol As Integer
    ''' <summary>
    ''' True only while PopulateDGV_FROMlist is refilling the grid.
    ''' </summary>
    Private Populating As Boolean
    ''' <summary>
    ''' Public so other forms can set it. Several handlers below test it after a dialog closes.
    ''' </summary>
    Public DataChanged As Boolean

#End Region


#Region "Form Load/Close/Resize"

    Private Sub frmShowKeys_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The grid is filled in list order and then sorted by key name, so row positions need not
        ' match list indexes.
        Me.PopulateDGV_FROMlist()
        DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        ' Filling the grid is not an edit, so the form starts with no unsaved changes.
        DataChanged = False
        DGV2.Rows(0).Selected = True
        SetBottomLabel("NORMAL")
    End Sub

    Private Sub cmbJustQuit_Click(sender As System.Object, e As System.EventArgs) Handles cmbJustQuit.Click
        If DataChanged Then
            If MsgBox("There are un-saved changes." & vbCrLf &
                      "Do you want to quit anyway?", vbYesNo, "Confirm quit") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves and closes without a confirmation prompt.
    ''' </summary>
    Private Sub cmbSaveChanges_Click(sender As System.Object, e As System.EventArgs) Handles cmbSaveChanges.Click
        SaveINFODescs()
        Me.Close()
    End Sub

#End Region


#Region "DGV events"

    Private Sub DGV2_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV2.CellMouseClick
        'used for cell click - e=DataGridViewCellMouseEventArgs
        If (e.RowIndex >= 0) Then
            ' Right-clicking also moves the selection, so the menu and the edit dialog act on the
            ' row under the pointer.
            SelectedRow = e.RowIndex
            DGV2.Rows(SelectedRow).Selected = True
            If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
                If e.ColumnIndex = 4 Then ' Only popup the Edit dialog for Info column
                    ' The row is looked up by key name because, after sorting, the grid row number
                    ' is not the list index.
                    Dim ix As Integer = GetRKix(DGV2.Rows(e.RowIndex).Cells(2).Value)
                    frmEditInfo.Tag = ix ' Get the index of the REGkey. passed by TAG to frmEditINFO
                    frmEditInfo.ShowDialog()
                    ' The grid is rebuilt only if DataChanged is true after the dialog closes, so
                    ' a dialog closed without changes costs no rebuild.
                    If DataChanged Then
                        Me.SetBottomLabel("notNORMAL")
                        Me.PopulateDGV_FROMlist()
                        DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
                        ' The list order is unchanged, so rebuilding and sorting again puts the
                        ' same entry back at SelectedRow.
                        DGV2.Rows(SelectedRow).Selected = True
                        DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
                        Me.SetBottomLabel("NORMAL")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DGV2_CellMouseUp(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV2.CellMouseUp
        'used for cell click - this one triggers the Contect Menu (delete row)
        'e = DataGridViewCellMouseEventArgs
        If (e.RowIndex >= 0) Then
            If e.ColumnIndex <> 4 Then  ' No contextmenu for Info column
                SelectedRow = e.RowIndex
                If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
                    DGV2.Rows(SelectedRow).Selected = True
                    ' Moving CurrentCell keeps the keyboard focus on the row whose menu is shown.
                    DGV2.CurrentCell = DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    ' Only show the Delete menu item if this row is an 'OBS' one
                    If DGV2.Columns(1).Visible Then
                        If DGV2.Rows(SelectedRow).Cells(1).Value = "O" Then
                            Me.DeleteOBSrow.Visible = True
                            Me.ChangeValueInREGISTRYToolStripMenuItem.Visible = False
                            Me.DeleteKeyFromTPREGISTRYToolStripMenuItem.Visible = False
                        Else
                            Me.DeleteOBSrow.Visible = False
                            Me.ChangeValueInREGISTRYToolStripMenuItem.Visible = True
                            Me.DeleteKeyFromTPREGISTRYToolStripMenuItem.Visible = True
                        End If
                    Else
                        Me.ChangeValueInREGISTRYToolStripMenuItem.Visible = True
                        Me.DeleteKeyFromTPREGISTRYToolStripMenuItem.Visible = True
                    End If
                    Me.CMS.Show(System.Windows.Forms.Cursor.Position)
                End If
            End If
        End If
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        'used for user keypress (ALT+N= add new key to reg file; ALT+O = Toggle the "O"bsolete rows display on and off
        If SelectedRow >= 0 Then
            ' get which keys were pressed (both Alt and another key)
            If Control.ModifierKeys = Keys.Alt Then
                If e.KeyCode = Keys.N Then
                    'ADD A NEW KEY
                    frmAddRegistryKey.ShowDialog()
                    SetBottomLabel("notNORMAL")
                    ' Rebuilt so the entry added by the dialog appears in the grid.
                    PopulateDGV_FROMlist()
                    DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
                    SetBottomLabel("NORMAL")
                    'find the newly added key in DGV
                    For i As Integer = 0 To DGV2.Rows.Count - 1
                        ' NewRegKey is compared with each key name. The first match is selected
                        ' and scrolled into view, and the handler stops there.
                        If DGV2.Rows(i).Cells(2).Value = NewRegKey Then
                            SelectedRow = i
                            DGV2.Rows(SelectedRow).Selected = True
                            DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
                            Exit Sub
                        End If
                    Next i
                End If
                If e.KeyCode = Keys.O Then
                    ' SHOW/HIDE OBS KEYS
                    ' note that column 1 (the hidden column) has the "O tags
                    If DGV2.Columns(1).Visible Then ' IT IS VISIBLE, SO HIDE IT AND ITS ROWS
                        ' The visibility of column 1 also acts as the show-obsolete flag that
                        ' PopulateDGV_FROMlist reads when it hides rows.
                        DGV2.Columns(1).Visible = False
                    Else                             ' IS HIDDEN, SO UNHIDE IT AND ITS ROWS
                        DGV2.Columns(1).Visible = True
                    End If
                    SetBottomLabel("notNORMAL")
                    PopulateDGV_FROMlist()
                    DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
                    DGV2.Rows(SelectedRow).Selected = True
                    ' An obsolete row that has just been hidden cannot be made the first displayed
                    ' row, so scrolling is skipped in that case.
                    If DGV2.Rows(SelectedRow).Visible Then
                        DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
                    End If
                    SetBottomLabel("NORMAL")
                End If
            End If
        End If
    End Sub

    Private Sub DeleteOBSrow_Click(sender As System.Object, e As System.EventArgs) Handles DeleteOBSrow.Click
        ' Repeats the menu's rule in case the handler is reached on a row that is not obsolete.
        If DGV2.Rows(SelectedRow).Cells(1).Value <> "O" Then
            MsgBox("Cannot delete a non-OBS row", , "Not allowed")
            Exit Sub
        End If
        If MsgBox("Are you sure you want to delete: " & DGV2.Rows(SelectedRow).Cells(2).Value & "?", vbYesNo, "Confirm delete") = MsgBoxResult.Yes Then
            Dim ix As Integer = GetRKix(DGV2.Rows(SelectedRow).Cells(2).Value)
            ' Removing the entry shifts every later list index, so the grid must be rebuilt rather
            ' than just dropping one row.
            TP_RegKeys.RemoveAt(ix)
            ' Any text other than "NORMAL" shows the wait banner.
            SetBottomLabel("red")
            PopulateDGV_FROMlist()
            DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            DGV2.Rows(SelectedRow).Selected = True
            DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
            DataChanged = True
            SetBottomLabel("NORMAL")

        End If
    End Sub

    Private Sub DeleteKeyFromTPREGISTRYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteKeyFromTPREGISTRYToolStripMenuItem.Click
        Dim TargetKey As String = DGV2.Rows(SelectedRow).Cells(2).Value
        If MsgBox("Note that TP will rebuild the key with the appropriate Default value " &
                  "the next time it is started" & vbCrLf & vbCrLf &
                  "Are you sure you want to delete the TP Registry KEY: " & TargetKey & "?", vbYesNo, "Confirm KEY Delete") = MsgBoxResult.No Then Exit Sub

        Dim regSettings As RegistryKey = TP_KEY.OpenSubKey("settings", True)
        ' GetValue returns the default text when the name is absent. Its first 8 characters are
        ' exactly "ERROR: '", so that prefix marks the value as missing.
        If Strings.Left(Convert.ToString(regSettings.GetValue(TargetKey, "ERROR: '" & TargetKey & "' not found.")), 8) = "ERROR: '" Then
            'not found
            MsgBox("KEY: '" & TargetKey & "' not found - Delete failed")
            regSettings.Close()
            Exit Sub
        End If
        regSettings.DeleteValue(TargetKey)
        ' Reads the value again after the delete. The same prefix then confirms the value is gone.
        If Strings.Left(Convert.ToString(regSettings.GetValue(TargetKey, "ERROR: '" & TargetKey & "' not found.")), 8) = "ERROR: '" Then
            'not found
            MsgBox("Delete successsful")
            regSettings.Close()
        End If
        ' The entry is also removed from the in-memory list so the grid matches the registry after
        ' the rebuild.
        Dim ix As Integer = GetRKix(TargetKey)
        If ix > -1 Then TP_RegKeys.RemoveAt(ix) ' only do this if the key was found in the TP_Regkeys database
        SetBottomLabel("notNORMAL")
        PopulateDGV_FROMlist()
        DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        DGV2.Rows(SelectedRow).Selected = True
        DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
        ' Marks the form as changed even though the registry delete has already been written.
        DataChanged = True
        SetBottomLabel("NORMAL")
    End Sub

    Private Sub ChangeValueInREGISTRYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeValueInREGISTRYToolStripMenuItem.Click
        Dim regSettings As RegistryKey
        Dim OldValue As Object
        Dim regKey As String
        Dim rktemp As typeTP_RegKey
        Dim ix As Integer
        Dim VKname As String = ""
        regKey = DGV2.Rows(SelectedRow).Cells(2).Value  ' get the REG KEY name frim the DGV

        ' The list index is passed through Tag. The dialog's answer comes back in the shared
        ' NewRegValue.
        frmGetNewKeyVALUE.Tag = GetRKix(DGV2.Rows(SelectedRow).Cells(2).Value) ' pass the key index to the "Get New Value" form
        frmGetNewKeyVALUE.ShowDialog() ' get the new value from user via dialog
        ' "CaNcElLeD" is the marker for a cancelled dialog, so nothing is opened or written.
        If NewRegValue = "CaNcElLeD" Then Exit Sub
        regSettings = TP_KEY.OpenSubKey("settings", True)
        OldValue = regSettings.GetValue(regKey) ' open the settings branch for writing; get the old Value
        ' GetValue returns Nothing for a missing name. The change is refused before reading its
        ' kind.
        If IsNothing(OldValue) Then
            MsgBox("KEY: '" & DGV2.Rows(SelectedRow).Cells(2).Value & "' not found in TP Registry; Change cancelled")
            regSettings.Close()
            Exit Sub
        End If
        Dim VK As Microsoft.Win32.RegistryValueKind
        ' The existing kind is reused so the new text is written back as the same registry type.
        ' Text that cannot convert to that kind makes the write throw, which is caught below.
        VK = regSettings.GetValueKind(regKey)
        ' VKname is used only in the messages below. Kinds not listed here leave it as "".
        Select Case VK
            Case RegistryValueKind.Unknown
                VKname = "UNKNOWN"
            Case RegistryValueKind.String
                VKname = "STRING"
            Case RegistryValueKind.ExpandString
                VKname = "EXPANDSTRING"
            Case RegistryValueKind.Binary
                VKname = "BINARY"
            Case RegistryValueKind.DWord
                VKname = "DWORD"
            Case RegistryValueKind.MultiString
                VKname = "MULTISTRING"
            Case RegistryValueKind.QWord
                VKname = "QWORD"
        End Select
        ' Checked after the kind lookup, so the settings key is closed on this exit too.
        If IsNothing(NewRegValue) OrElse NewRegValue = "" Then
            MsgBox("No 'New Value' entered; Change cancelled")
            regSettings.Close()
            Exit Sub
        End If
        Try
            regSettings.SetValue(regKey, RegValueFromText(NewRegValue, VK), VK)
        Catch ex As System.Exception
            MsgBox("Ut-oh" & vbCrLf &
                   "Looks like you tried to change the VALUE of the key to something that does not match the key's VALUEKIND ('" & VKname & "')" & vbCrLf & vbCrLf &
                   " (for example: did you try to set the VALUE of the key with a numeric VALUEKIND to a non-numeric value?)" & vbCrLf & vbCrLf &
                   "That is not allowed; try changing the VALUE to one that matches the VALUEKIND for this key" & vbCrLf & vbCrLf &
                   "Here is the Windows error description:" & vbCrLf & vbCrLf & ex.Message)
            regSettings.Close()
            Exit Sub
        End Try
        regSettings.Close()
        ' Reports the text the user typed, not the converted value that was stored.
        MsgBox("'" & regKey & "' set to a VALUE of: '" & NewRegValue _
               & " with a ValueKind of '" & VKname & "' in TP Registry Settings")
        ix = GetRKix(regKey)  'update the tp_regkeys structure
        ' Copy out, change and store back, so the new value reaches the list element even if it is
        ' a value type.
        rktemp = TP_RegKeys(ix)
        rktemp.rkValue = NewRegValue
        TP_RegKeys(ix) = rktemp
        SetBottomLabel("notNORMAL")
        PopulateDGV_FROMlist()
        DGV2.Sort(DGV2.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        DGV2.Rows(SelectedRow).Selected = True
        DGV2.FirstDisplayedScrollingRowIndex = SelectedRow
        SetBottomLabel("NORMAL")
    End Sub
#End Region


#Region "Helper subs"

    ''' <summary>
    ''' Column 0 takes the list index at fill time, column 1 the obsolete tag, column 2 the key
    ''' name, column 3 the value and column 4 the description.
    ''' </summary>
    Private Sub PopulateDGV_FROMlist()
        'TYPE: SUB ROUTINE
        'NEEDS: the file has already been scanned and the type structure populated
        'DOES: Empties the DGV and refills the DGV with the current content of the type structure
        Populating = True
        DGV2.Rows.Clear()
        For i As Integer = 0 To TP_RegKeys.Count - 1
            DGV2.Rows.Add()
            DGV2(0, i).Value = i
            DGV2(1, i).Value = TP_RegKeys(i).rkOBS
            DGV2(2, i).Value = TP_RegKeys(i).rkKeyname
            DGV2(3, i).Value = TP_RegKeys(i).rkValue
            DGV2(4, i).Value = TP_RegKeys(i).rkDesc
            If TP_RegKeys(i).rkOBS = "O" Then
                ' Obsolete rows are added but hidden while column 1 is hidden. This keeps grid row
                ' numbers equal to list indexes before sorting.
                If Not DGV2.Columns(1).Visible Then DGV2.Rows(i).Visible = False
            End If
        Next i
        ' Clears any default selection so each caller decides which row is selected after the
        ' rebuild.
        If Not IsNothing(DGV2.CurrentCell) Then DGV2.CurrentCell.Selected = False
        DGV2.ClearSelection()
        Populating = False
    End Sub

    Private Sub SetBottomLabel(ByVal ToWhat As String)
        ' Only the exact text "NORMAL" restores the normal message. Any other argument shows the
        ' red-on-yellow wait banner.
        If ToWhat = "NORMAL" Then
            lblBOTTOM.Text = "INFO changes will NOT be saved to file unless 'SAVE and CLOSE' is clicked"
            lblBOTTOM.ForeColor = Color.Black
            lblBOTTOM.BackColor = SystemColors.Control
        Else
            lblBOTTOM.Text = "        RE-BUILDING GRID ------------ WAIT ---------------"
            lblBOTTOM.ForeColor = Color.Red
            lblBOTTOM.BackColor = Color.Yellow
        End If
        ' Repaints at once so the banner is visible while the rebuild runs, before the form
        ' handles its next paint.
        lblBOTTOM.Refresh()
    End Sub

#End Region


End Class
