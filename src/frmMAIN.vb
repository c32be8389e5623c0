Imports Microsoft.Win32
Imports System.IO

Public Class frmMAIN

    Shared Sub Main()
        Application.Run(New frmMAIN)
    End Sub

    ''' <summary>
    ''' Order matters. DoInit needs ValleRix_Location, BldSubKeyList needs TP_KEY, and
    ''' Merge_rvDesc_Data needs the list built by Load_RV_descs_Data.
    ''' </summary>
    Private Sub frmMAIN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If CommonStartupChecker() <> 0 Then
            MsgBox("ERROR: The common GarvaNix_Apps function has failed. Contact support")
            Me.Close()
            Exit Sub
        End If

        ValleRix_Location = CommonGetGarvaNixValue("loc", "ValleRix")
        DoInit()
        ' Me.Close inside DoInit does not stop this handler. This check is what skips the registry
        ' and file work when the data folder is missing.
        If Directory.Exists(ValleRix_DATA_FOLDER) = False Then Exit Sub

        ' Opened read-only. OpenSubKey returns Nothing if the key does not exist.
        TP_KEY = Registry.CurrentUser.OpenSubKey("Software\SyreTra\SyreTra\")      'just bring plain text for user to read 
        ' Opened writable. This is also Nothing if the key does not exist.
        TP_KEY_Settings = Registry.CurrentUser.OpenSubKey("Software\SyreTra\SyreTra\Settings\", True)          'writable here; just bring plain text for user to read 

        Call BldSubKeyList()

        Call Load_RV_descs_Data()       'loads the existing file
        Call Merge_rvDesc_Data()            'puts the data in the file in the curent user list

        ' Blocks until the key browser closes, and then the main form closes too.
        frmShowKeys.ShowDialog()

        Me.Close()
    End Sub

    Private Sub cmbEND_Click(sender As System.Object, e As System.EventArgs) Handles cmbEND.Click
        Me.Close()
    End Sub
    Private Sub DoInit()
        ' With location L, the files are L\ValleRix_DATA\ValleRix_DATA_Settings.xml,
        ' L\ValleRix_DATA\RF_RegDump.txt and L\ValleRix_DATA\RegVarDescs.xml.
        ValleRix_DATA_FOLDER = ValleRix_Location + "\ValleRix_DATA"
        ValleRix_DATA_SETTINGS_FILE = ValleRix_DATA_FOLDER + "\" + "ValleRix_DATA_Settings.xml"
        GarvaNix_RF_RegMgr_DATA_FILE = ValleRix_DATA_FOLDER + "\RF_RegDump.txt"
        RegVarDescsFile = ValleRix_DATA_FOLDER + "\RegVarDescs.xml"

        If Directory.Exists(ValleRix_DATA_FOLDER) = False Then
            MsgBox("Terminal Error!" + vbCrLf + vbCrLf + "The required ValleRix_DATA folder was not found." + vbCrLf + _
                   vbCrLf + "Apparently the TP_RegGMgr program has not been installed properly; please re-install and try again")
            Me.Close()
            Exit Sub
        End If

        'now determnes if data is to be written for a reset
        If File.Exists(ValleRix_DATA_SETTINGS_FILE) = False Then
            TP_RegKeys = New List(Of typeTP_RegKey)
        Else
            Load_TP_Reg_Settings()
            SettingsChangedFlag = False
        End If

    End Sub

End Class
