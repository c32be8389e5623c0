Partial Module mGENRTNS

    ''' <summary>
    ''' Rebuilds TP_RegKeys from the values stored directly in the "Settings" subkey of TP_KEY;
    ''' deeper subkeys are not read. Descriptions start empty until Merge_rvDesc_Data runs.
    ''' </summary>
    Sub BldSubKeyList()

        TP_RegKeys = New List(Of typeTP_RegKey)

        SubKeyNames = TP_KEY.GetSubKeyNames

        For Each sk As String In TP_KEY.GetSubKeyNames

            If LCase(sk) = "settings" Then
                Dim settingsKey As Microsoft.Win32.RegistryKey = TP_KEY.OpenSubKey(sk)

                For Each vn As String In settingsKey.GetValueNames

                    ' DWord and QWord values become decimal text, so a DWord of 10 is stored as
                    ' "10". Binary values become hex bytes ("01-02-FF"), MultiString values one
                    ' string a line: the text forms that RegValueFromText reads back.
                    Dim o As Object = settingsKey.GetValue(vn)
                    If TypeOf o Is Byte() Then o = BitConverter.ToString(o)
                    If TypeOf o Is String() Then o = Join(o, vbCrLf)

                    Dim tkTemp As typeTP_RegKey = Nothing

                    tkTemp.rkKeyname = vn
                    tkTemp.rkValue = CStr(o)
                    tkTemp.rkValueType = settingsKey.GetValueKind(vn)

                    ' A value kind not listed here leaves rkValueType_STRING as Nothing.
                    Select Case tkTemp.rkValueType
                        Case Microsoft.Win32.RegistryValueKind.Unknown
                            tkTemp.rkValueType_STRING = "UNKNOWN"
                        Case Microsoft.Win32.RegistryValueKind.String
                            tkTemp.rkValueType_STRING = "STRING"
                        Case Microsoft.Win32.RegistryValueKind.ExpandString
                            tkTemp.rkValueType_STRING = "EXPANDSTRING"
                        Case Microsoft.Win32.RegistryValueKind.Binary
                            tkTemp.rkValueType_STRING = "BINARY"
                        Case Microsoft.Win32.RegistryValueKind.DWord
                            tkTemp.rkValueType_STRING = "DWORD"
                        Case Microsoft.Win32.RegistryValueKind.MultiString
                            tkTemp.rkValueType_STRING = "MULTISTRING"
                        Case Microsoft.Win32.RegistryValueKind.QWord
                            tkTemp.rkValueType_STRING = "QWORD"
                    End Select

                    tkTemp.rkDesc = ""
                    tkTemp.rkOBS = ""

                    TP_RegKeys.Add(tkTemp)

                Next
                settingsKey.Close()


            End If
        Next

    End Sub


    ''' <summary>
    ''' Run after BldSubKeyList. Each stored description is attached to the registry value with the
    ''' same name. A description whose key is no longer in the registry is appended with its stored
    ''' value and marked "O". Registry values without a description keep an empty rkDesc.
    ''' </summary>
    Sub Merge_rvDesc_Data()
        Dim ix% = 0
        Dim tkTemp As typeTP_RegKey

        For x = 0 To RegVarDescs.Count - 1
            ix = GetRKix(RegVarDescs(x).rvdKeyName)
            If ix = -1 Then
                tkTemp = Nothing
                tkTemp.rkKeyname = RegVarDescs(x).rvdKeyName
                tkTemp.rkValue = RegVarDescs(x).rvdKeyValue
                tkTemp.rkDesc = RegVarDescs(x).rvdDesc
                tkTemp.rkOBS = "O"
                TP_RegKeys.Add(tkTemp)
            Else
                ' List items are structures, so the copy is changed and written back; changing
                ' TP_RegKeys(ix) in place would not persist.
                tkTemp = TP_RegKeys(ix)
                tkTemp.rkDesc = RegVarDescs(x).rvdDesc
                tkTemp.rkOBS = ""
                TP_RegKeys(ix) = tkTemp
            End If
        Next

    End Sub


    ''' <summary>
    ''' Linear search returning the first exact match, so a merge costs descriptions times keys
    ''' comparisons.
    ''' </summary>
    Function GetRKix(ByVal kname As String) As Integer

        '\\    This function searches the List of all RegKeys for keyname passed as a parameter
        '\\    and, if found, returns the index into the list of Keys.  If not found, it returns -1.

        For ixRKey = 0 To TP_RegKeys.Count - 1
            If TP_RegKeys(ixRKey).rkKeyname = kname Then
                GetRKix = ixRKey
                Exit Function
            End If
        Next

        GetRKix = -1    '   Not found.

    End Function

    ''' <summary>
    ''' For "a=b=c", v1 is "a" and v2 is "b=c". Only v2 is trimmed, so "a =1" gives "a ". With no
    ''' "=", both parts stay Nothing.
    ''' </summary>
    Private Function GetNameAndValue(ByVal In_Line As String) As typeTwoVars
        '\\   This function takes the input in In_Line and splits it into the
        '\\   name part (first) and value part (second).
        '\\   Both elements of the structure are strings.
        '\\   The input is assumed to be an INI file line of the form "xxxx=yyyy"
        '\\   Given a string of the form "xxxx=yyyy"
        '\\      - xxxx is the first part
        '\\      - yyyy is the second part
        '\\   Leading and trailing spaces are removed from the second part.
        '\\   The INI file line is expected to have already been trimmed of leading
        '\\      and trailing spaces and does not begin with a ";" or "[".

        Dim intPos As Integer = 0
        Dim result As New typeTwoVars

        intPos = InStr(In_Line, "=")      '\\ Find the first occurrence of the "=" symbol
        ' InStr is 1-based and returns 0 when "=" is absent, so any nonzero position counts as
        ' found.
        If intPos Then
            result.v1 = Left(In_Line, intPos - 1)   '\\ Get everything before the =
            result.v2 = Trim(Mid(In_Line, intPos + 1))    '\\ and everything after it
        End If
        Return result           '\\ Return the result

    End Function

End Module
