Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Shared state for the whole tool; frmMAIN.DoInit sets the data-file paths below before any load
''' or save runs.
''' </summary>
Partial Public Module mDEFS

    Public ValleRix_Location As String

    ''' <summary>
    ''' Set by frmMAIN.DoInit from ValleRix_Location. The settings file, RF_RegDump.txt and
    ''' RegVarDescsFile paths are all built from it.
    ''' </summary>
    Public ValleRix_DATA_FOLDER As String
    Public ValleRix_DATA_SETTINGS_FILE As String   'this is stored in ValleRix_DATA_FOLDER
    Public GarvaNix_RF_RegMgr_DATA_FILE As String            'this is stored in ValleRix_DATA_FOLDER
    Public RegVarDescsFile As String                        'this is stored in ValleRix_DATA_FOLDER

    Public DataFiles_Settings_File As String
    Public DataFiles_Settings_Now_Loaded As Boolean

    Public RF_Studs_Data_File As String
    Public RF_Studs_Now_Loaded As Boolean

    'RF_RegMgr related globals ***********************************************************************************************************************************************************
    Public TP_KEY_Settings As RegistryKey

    Public TP_KEY_Subkey_List As List(Of String)

    Public Structure typeRegData
        Dim KEY As String
        Dim VAR_NAME As String
        Dim VAR_VALUE As String
        Dim VAR_DESC As String
    End Structure

    'these describe how the data can/will be displayed & edited (all will be strings)
    Public Enum typeTP_RegKeyVal_T
        _DECIMAL_Signed = 0
        _YESNO = 1
        _BINARY = 2
        _STRING = 3
    End Enum

    ''' <summary>
    ''' This is a structure, so an item read from TP_RegKeys is a copy. A change only sticks when
    ''' the item is stored back by index.
    ''' </summary>
    Partial Public Structure typeTP_RegKey
        Dim Key_Path As String
        Dim Key_ValidatedByUsr As Boolean       'default is FALSE
        Dim Key_IsNew As Boolean
        Dim Key_IsBad As Boolean
        Dim RegVars As List(Of typeRegVar)
    End Structure

    Public Structure typeRegVar
        Dim Var_Path As String       '= "Key Path + \ + Var Name"
        Dim Var_RawDataType As RegistryValueKind
        Dim Var_RawValueData As String   'this is the data as read from the registry before manipulation for this module

        Dim Var_ValidatedByUsr As Boolean     'default is FALSE
        Dim Var_IsNew As Boolean
        Dim Var_IsBad As Boolean

        'these describe how the data can/will be displayed & edited (all will be strings)
        Dim Var_T As mDEFS.typeTP_RegKeyVal_T

        'this is the data as converted to a display style
        Dim Var_AsDisp As String

        'this is regvalue as it's stored in the registry
        Dim Var_AsRegStr As String

        'this one will be a desctiption of what the reg variable does
        Dim Var_Desc As String
    End Structure

    ''' <summary>
    ''' Paths are unique here. Both add routines skip a path already present and leave that entry's
    ''' flags unchanged.
    ''' </summary>
    Public TP_RegKeys As List(Of mDEFS.typeTP_RegKey)
    ''' <summary>
    ''' Cleared after a successful Write_TP_Reg_Settings and after the settings file is loaded.
    ''' </summary>
    Public SettingsChangedFlag As Boolean

    ''' <summary>
    ''' Names are unique here. AddRegVarDescToList updates the matching entry in place instead of
    ''' adding a second one.
    ''' </summary>
    Public RegVarDescs As List(Of typeRegVarDescData)
    ''' <summary>
    ''' SaveRegVarDescs writes nothing while this is False.
    ''' </summary>
    Public RVDesc_DataChanged As Boolean


    Partial Public Structure typeRegVarDescData
        Dim RegVarName As String
        Dim RegVarDesc As String
        Dim RegVar_ValidatedByUsr As Boolean       'default is FALSE
    End Structure



End Module
