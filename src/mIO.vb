' Writes two lists from mDEFS out as XML files in the data folder, building each file as one
' string. Write_TP_Reg_Settings saves key paths into ValleRix_DATA_SETTINGS_FILE, and
' SaveRegVarDescs saves variable names and descriptions into RegVarDescsFile. Text is escaped with
' SecurityElement.Escape, and a failed write shows a message box instead of throwing.
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.Windows.Forms
Imports System.Reflection


Partial Public Module mIO




    Public Sub Write_TP_Reg_Settings()    'writes out the many keys that were added outside 
        Dim S As String
        Dim K As Integer
        Dim isTPManagedFlag As Boolean
        Dim ikv As typeTP_RegKey

        S = "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "utf-8" + Chr(34) + " ?>"
        S = S + vbCrLf + "<TP_ADDED_KEYS>"

        For K = 0 To mDEFS.TP_RegKeys.Count - 1
            ikv = mDEFS.TP_RegKeys.Item(K)

            ' Keys the user has not validated, and keys marked bad, are left out of the file.
            If ikv.Key_ValidatedByUsr = False OrElse ikv.Key_IsBad Then GoTo NxtKeyEntry

            isTPManagedFlag = False     'assume is not a running TP managed key; flag, if it is a known TP key

            If isTPManagedFlag = True Then GoTo NxtKeyEntry     'these are KNOWN & ALREADY KNOWN so leave out, otherwise ADD

            'this user added key must be recorded
            S = S + vbCrLf + vbTab + vbTab + "<KEY>" + System.Security.SecurityElement.Escape(ikv.Key_Path) + "</KEY>"

NxtKeyEntry:
        Next

        S = S + vbCrLf + "</TP_ADDED_KEYS>"
        Try
            System.IO.File.WriteAllText(mDEFS.ValleRix_DATA_SETTINGS_FILE, S)
            ' Cleared only after a successful write, so a failed save leaves the settings marked
            ' as changed.
            mDEFS.SettingsChangedFlag = False
        Catch ex As Exception
            MsgBox(ErrorStr(ex))
        End Try

    End Sub

    Public Sub SaveRegVarDescs()
        Dim S As String
        Dim RegVarDesc As mDEFS.typeRegVarDescData
        Dim K As Integer

        ' Skips the write entirely when no description has changed.
        If RVDesc_DataChanged = False Then Return

        S = "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "utf-8" + Chr(34) + " ?>"
        S = S + vbCrLf + "<TP_REG_VARS>"

        For K = 0 To mDEFS.RegVarDescs.Count - 1
            RegVarDesc = mDEFS.RegVarDescs.Item(K)

            ' Unvalidated descriptions are not written, so they are absent from the file after
            ' this save.
            If RegVarDesc.RegVar_ValidatedByUsr = False Then GoTo NxtDescEntry

            S = S + vbCrLf + vbTab + "<REGVAR>"
            ' Escaping keeps names valid XML, for example A&B is written as A&amp;B.
            S = S + vbCrLf + vbTab + vbTab + "<NAME>" + System.Security.SecurityElement.Escape(RegVarDesc.RegVarName) + "</NAME>"
            S = S + vbCrLf + vbTab + vbTab + "<DESC>" + System.Security.SecurityElement.Escape(RegVarDesc.RegVarDesc) + "</DESC>"

            S = S + vbCrLf + vbTab + "</REGVAR>"
NxtDescEntry:
        Next

        S = S + vbCrLf + "</TP_REG_VARS>"
        Try
            System.IO.File.WriteAllText(RegVarDescsFile, S)
        Catch ex As Exception
            MsgBox(ErrorStr(ex))
        End Try

    End Sub

End Module
