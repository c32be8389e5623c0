Module mDEFS

    Public ValleRix_Location As String

    Public ValleRix_DATA_FOLDER As String

    Public ValleRix_DATA_SETTINGS_FILE As String

    Public GarvaNix_RF_RegMgr_DATA_FILE As String

    Public RegVarDescsFile As String

    Public SubKeyNames() As String

    ''' <summary>
    ''' BldSubKeyList reads from this key directly, so it must be open first.
    ''' </summary>
    Public TP_KEY As Microsoft.Win32.RegistryKey

    Public TP_KEY_Settings As Microsoft.Win32.RegistryKey

    Public Structure typeTP_RegKey    ' Used when editing a complete key-set.
        Dim rkKeyname As String
        Dim rkValue As String
        Dim rkValueType As Microsoft.Win32.RegistryValueKind
        Dim rkValueType_STRING As String
        Dim rkDesc As String
        Dim rkOBS As String     ' If "O" in Desc update, this key is OBSOLETE so suggest deletion
    End Structure

    ''' <summary>
    ''' BldSubKeyList and Load_TP_Reg_Settings replace this list; Merge_rvDesc_Data adds to it.
    ''' </summary>
    Public TP_RegKeys As List(Of typeTP_RegKey)

    Public Structure typeRVdesc
        Dim rvdKeyName As String
        Dim rvdKeyValue As String
        Dim rvdDesc As String
    End Structure

    Public RegVarDescs As List(Of typeRVdesc)

    Public SettingsChangedFlag As Boolean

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
