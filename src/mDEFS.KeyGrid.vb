Partial Module mDEFS

    Public SubKeyNames() As String

    ''' <summary>
    ''' BldSubKeyList reads from this key directly, so it must be open first.
    ''' </summary>
    Public TP_KEY As Microsoft.Win32.RegistryKey

    Partial Public Structure typeTP_RegKey    ' Used when editing a complete key-set.
        Dim rkKeyname As String
        Dim rkValue As String
        Dim rkValueType As Microsoft.Win32.RegistryValueKind
        Dim rkValueType_STRING As String
        Dim rkDesc As String
        Dim rkOBS As String     ' If "O" in Desc update, this key is OBSOLETE so suggest deletion
    End Structure

    Partial Public Structure typeRegVarDescData
        Dim rvdKeyName As String
        Dim rvdKeyValue As String
        Dim rvdDesc As String
    End Structure

    Public NewRegValue As String

    ''' <summary>
    ''' The name/value pair returned by GetNameAndValue.
    ''' </summary>
    Public Structure typeTwoVars
        Dim v1 As String
        Dim v2 As String
    End Structure

    Public NewRegKey As String

End Module
