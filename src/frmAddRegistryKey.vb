' Adds one new named value to the writable "settings" subkey of TP_KEY, then records it in the
' shared mDEFS.TP_RegKeys list. The add handler checks that both text boxes are filled, refuses a
' name that already holds a value, and writes the value with the kind chosen by the radio buttons.
' It then reads the value back to confirm it, and only after that appends the record and sets
' mDEFS.NewRegKey. Once the subkey is opened, every exit path closes it.
Imports Microsoft.Win32
Public Class frmAddRegistryKey
    Private Sub frmAddRegistryKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strHelp As String
        strHelp = "To add a new KEY to the TP Registry, enter:" + vbCrLf + vbCrLf
        strHelp += " 1. a NAME for the new key." + vbCrLf
        strHelp += " 2. a VALUE for the new key." + vbCrLf
        strHelp += " 3. a 'Value Kind' for the new Key (default = Reg_Dword)" + vbCrLf + vbCrLf
        strHelp += "Click ADD" + vbCrLf + vbCrLf
        strHelp += "Note that if the KEY name already exists, the ADD will not be done"

        ' Label3 holds fixed instructions, and lblmsg is cleared so it shows only the status of
        ' the latest add attempt.
        Label3.Text = strHelp
        lblmsg.Text = ""

    End Sub

    ''' <summary>
    ''' Closing does not undo anything: values written by earlier adds stay in the registry.
    ''' </summary>
    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub

    Private Sub cmbAddKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddKey.Click
        Dim key As RegistryKey
        Dim valtemp As Object, strKeyValueKind As String
        Dim r As mDEFS.typeTP_RegKey

        ' --- check input - KEY name and KEY value; must both be entered ---
        strKeyValueKind = ""
        ' These checks run before the subkey is opened, so these early exits have nothing to
        ' close.
        If IsNothing(tbxKeyName.Text) Or tbxKeyName.Text = "" Then
            lblmsg.Text = "No KEY NAME entered"
            Exit Sub
        End If
        If IsNothing(tbxKeyValue.Text) Or tbxKeyValue.Text = "" Then
            lblmsg.Text = "No key VALUE entered"
            Exit Sub
        End If
        lblmsg.Text = ""
        ' --- open the 'settings' subkey within the 'TP_key' key ---
        key = TP_KEY.OpenSubKey("settings", True)
        ' --- Before adding new KEY, check for existing KEY name in the TP REGISTRY --- 
        valtemp = key.GetValue(tbxKeyName.Text)
        ' GetValue returns Nothing when the name is absent, so any non-Nothing result (of any
        ' kind) means the name is already taken.
        If Not IsNothing(valtemp) Then
            ' A name that is already present is never overwritten; the user must pick another
            ' name.
            MsgBox("KEY: '" + tbxKeyName.Text + "' already exists in TP Registry Settings; ADD cancelled")
            key.Close()
            Exit Sub
        End If

        ' --- Add a key value, depending on Radio Button selection; default = Dword ---
        Try
            ' The first checked button wins, and if none of the listed buttons is checked the
            ' value is written as DWord. Binary and MultiString values go through RegValueFromText
            ' with the target kind, while the other kinds pass the raw text to SetValue.
            If rbREG_BINARY.Checked Then
                strKeyValueKind = "Binary"
                key.SetValue(tbxKeyName.Text, RegValueFromText(tbxKeyValue.Text, RegistryValueKind.Binary), RegistryValueKind.Binary)
            ElseIf rbREG_EXPAND_SZ.Checked Then
                strKeyValueKind = "ExpandedString"
                key.SetValue(tbxKeyName.Text, tbxKeyValue.Text, RegistryValueKind.ExpandString)
            ElseIf rbREG_MULTI_SZ.Checked Then
                strKeyValueKind = "MultiString"
                key.SetValue(tbxKeyName.Text, RegValueFromText(tbxKeyValue.Text, RegistryValueKind.MultiString), RegistryValueKind.MultiString)
            ElseIf rbREG_QWORD.Checked Then
                strKeyValueKind = "Qword"
                key.SetValue(tbxKeyName.Text, tbxKeyValue.Text, RegistryValueKind.QWord)
            ElseIf rbREG_SZ.Checked Then
                strKeyValueKind = "String"
                key.SetValue(tbxKeyName.Text, tbxKeyValue.Text, RegistryValueKind.String)
            Else
                ' strKeyValueKind is set before each SetValue so the catch message can name the
                ' kind that failed. For example, text "abc" with DWord raises an exception there.
                strKeyValueKind = "Dword"
                key.SetValue(tbxKeyName.Text, tbxKeyValue.Text, RegistryValueKind.DWord)
            End If
        Catch ex As Exception
            ' A failed write leaves TP_RegKeys and NewRegKey unchanged.
            MsgBox("Ut-oh" + vbCrLf _
                   + "Looks like you tried to set the VALUE of the key to something that does not match the key's VALUEKIND ('" + strKeyValueKind + "')" + vbCrLf + vbCrLf _
                   + " (for example: did you try to set the VALUE of the key with a numeric VALUEKIND to a non-numeric value?)" + vbCrLf + vbCrLf _
                   + "That is not allowed; try changing the VALUE to one that matches the VALUEKIND for this key" + vbCrLf _
                   + "  or choose a VALUEKIND that matches the VALUE's data type" + vbCrLf + vbCrLf _
                   + "Here is the Windows error description:" + vbCrLf + vbCrLf + ex.Message)
            key.Close()
            Exit Sub
        End Try

        ' --- Confirm the existance of the new KEY name and value. The ADD may have failed ---
        valtemp = key.GetValue(tbxKeyName.Text)
        ' Reading the name back before touching the list means the list only gains names that are
        ' actually present in the registry.
        If IsNothing(valtemp) Then
            lblmsg.Text = "KEY: '" + tbxKeyName.Text + "' Not found in TP Registry Settings"
            lblmsg.Text += vbCrLf + " The ADD must have failed"
            key.Close()
            Exit Sub
        End If

        lblmsg.Text = "'" + tbxKeyName.Text + "' set to a VALUE of: '" + tbxKeyValue.Text
        lblmsg.Text += " And a type of: " + strKeyValueKind + "' in TP Registry Settings"
        lblmsg.Text += vbCrLf + "Note that you still MUST click 'Save and Close' on the grid screen to save INFO data"
        lblmsg.Text += vbCrLf + "(click EXIT to close this screen)"

        ' Close the key
        key.Close()

        ' add the newly added key to the TP_Regkeys list
        r = New mDEFS.typeTP_RegKey
        ' The record stores the value as entered text, not as the converted registry data.
        r.rkKeyname = tbxKeyName.Text
        r.rkValue = tbxKeyValue.Text
        r.rkDesc = "[newly added]"
        ' The description is tagged with the current date and time so newly added entries can be
        ' told apart in the list.
        r.rkDesc += " (" + DateString + "---" + CStr(TimeOfDay()) + ")"
        mDEFS.TP_RegKeys.Add(r)
        mDEFS.NewRegKey = tbxKeyName.Text

    End Sub


End Class
