Partial Public Module mGENRTNS

    ''' <summary>
    ''' The MsgBox text for an exception caught while a data file is written.
    ''' </summary>
    Public Function ErrorStr(ByVal ex As Exception) As String
        Return "ERROR: " & ex.Message
    End Function

    ''' <summary>
    ''' The value to write for Text typed for a value of Kind: hex bytes ("01-02-FF") for Binary, one
    ''' string a line for MultiString, the text itself for the other kinds.
    ''' </summary>
    Public Function RegValueFromText(ByVal Text As String, ByVal Kind As Microsoft.Win32.RegistryValueKind) As Object
        If Kind = Microsoft.Win32.RegistryValueKind.Binary Then Return Array.ConvertAll(Split(Text, "-"), Function(h) Convert.ToByte(h, 16))
        If Kind = Microsoft.Win32.RegistryValueKind.MultiString Then Return Text.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Return Text
    End Function

    ''' <summary>
    ''' A name already in the list is overwritten in place with the new description and
    ''' RegVarValidated. A new name is always added as validated, whatever RegVarValidated says.
    ''' </summary>
    Public Sub AddRegVarDescToList(ByVal RegVarName As String, ByVal RegVarDesc As String, Optional ByVal RegVarValidated As Boolean = True)   'these all come from the DESC FILE data; therefore the item must be considered good)
        Dim IsExistingVal As Boolean = False
        Dim RegVarDescData As mDEFS.typeRegVarDescData
        Dim K As Integer

        '1st try and find it its all ready in the list
        For K = 0 To mDEFS.RegVarDescs.Count - 1
            RegVarDescData = mDEFS.RegVarDescs(K)
            If RegVarDescData.RegVarName = RegVarName Then
                IsExistingVal = True
                Load_RegVarDesc_data(RegVarDescData, RegVarName, RegVarDesc, RegVarValidated)
                ' The struct was copied out of the list, so storing it back by index is what keeps
                ' the change.
                mDEFS.RegVarDescs(K) = RegVarDescData
                Exit For
            End If
        Next

        If IsExistingVal = False Then
            Load_RegVarDesc_data(RegVarDescData, RegVarName, RegVarDesc, True)
            mDEFS.RegVarDescs.Add(RegVarDescData)
        End If

    End Sub
    ''' <summary>
    ''' ByRef so the caller's struct copy is filled. The list itself is not touched here.
    ''' </summary>
    Public Sub Load_RegVarDesc_data(ByRef RegVarDescData As mDEFS.typeRegVarDescData, ByVal RegVarName As String, ByVal RegVarDesc As String, ByVal RegVarValidated As Boolean)   'just loads the data
        With RegVarDescData
            .RegVarName = RegVarName
            .RegVarDesc = RegVarDesc
            .RegVar_ValidatedByUsr = RegVarValidated
        End With
    End Sub


    ''' <summary>
    ''' RegVarName is overwritten on every pass, so on no match it holds the last entry's name. Test
    ''' RegVarDesc, which stays Nothing, to detect a miss. With an empty list every field is Nothing
    ''' or False.
    ''' </summary>
    Public Function Get_TP_RegVarDescData(ByVal RegVarName As String) As mDEFS.typeRegVarDescData
        Dim K As Integer
        Dim RegVarDescData As mDEFS.typeRegVarDescData

        With RegVarDescData
            For K = 0 To mDEFS.RegVarDescs.Count - 1
                .RegVarName = mDEFS.RegVarDescs(K).RegVarName
                If RegVarName = .RegVarName Then
                    .RegVarDesc = mDEFS.RegVarDescs(K).RegVarDesc
                    .RegVar_ValidatedByUsr = mDEFS.RegVarDescs(K).RegVar_ValidatedByUsr
                    Exit For
                End If
            Next
        End With

        Return RegVarDescData

    End Function
    ''' <summary>
    ''' Returns "No description available ..." when the name is absent or the list is empty.
    ''' </summary>
    Public Function Get_TP_RegVarDesc(ByVal RegVarName As String) As String
        Dim K As Integer
        Dim RegVarDescData As mDEFS.typeRegVarDescData

        With RegVarDescData
            .RegVarDesc = "No description available ..."

            For K = 0 To mDEFS.RegVarDescs.Count - 1
                .RegVarName = mDEFS.RegVarDescs(K).RegVarName
                If RegVarName = .RegVarName Then
                    .RegVarDesc = mDEFS.RegVarDescs(K).RegVarDesc
                    Exit For
                End If
            Next
            Return .RegVarDesc
        End With

    End Function
    ''' <summary>
    ''' A duplicate path is ignored, and the existing entry keeps its own flags rather than the ones
    ''' passed here.
    ''' </summary>
    Public Sub AddAKeyToList(ByVal KeyPath As String, Optional ByVal Key_ValidatedByUsr As Boolean = False, Optional ByVal Key_IsNew As Boolean = False, Optional ByVal Key_IsBad As Boolean = False)
        Dim ikv As mDEFS.typeTP_RegKey
        Dim IsExist As Boolean = False
        Dim K As Integer

        With ikv
            .Key_Path = KeyPath    'this is the key that was found
            .Key_ValidatedByUsr = Key_ValidatedByUsr       'default is FALSE
            .Key_IsNew = Key_IsNew       'no known previous entries 
            .Key_IsBad = Key_IsBad        'not a legit entry
        End With

        For K = 0 To mDEFS.TP_RegKeys.Count - 1
            Dim curKeyList As mDEFS.typeTP_RegKey = mDEFS.TP_RegKeys.Item(K)
            If ikv.Key_Path = curKeyList.Key_Path Then
                IsExist = True
                Exit For
            End If
        Next

        If IsExist = False Then
            mDEFS.TP_RegKeys.Add(ikv)
        End If
    End Sub
    ''' <summary>
    ''' Same as AddAKeyToList with every flag False. Used for keys read from the settings file.
    ''' </summary>
    Public Sub Add_Key_To_RegKeysList(ByVal KeyPath As String)
        Dim ikv As mDEFS.typeTP_RegKey
        Dim IsExist As Boolean = False
        Dim K As Integer

        With ikv
            .Key_Path = KeyPath    'this is the key that was found
            .Key_ValidatedByUsr = False       'default is FALSE
            .Key_IsNew = False       'no known previous entries 

            'we only know the REGISTRY entry is "bad" because it's not in out sequence AND
            '                       it does not have legit data 
            .Key_IsBad = False        'not a legit entry
        End With

        For K = 0 To mDEFS.TP_RegKeys.Count - 1
            Dim curKeyList As mDEFS.typeTP_RegKey = mDEFS.TP_RegKeys.Item(K)
            If ikv.Key_Path = curKeyList.Key_Path Then
                IsExist = True
                Exit For
            End If
        Next

        If IsExist = False Then
            mDEFS.TP_RegKeys.Add(ikv)
        End If
    End Sub

    ''' <summary>
    ''' Searches TP_RegKeys only, not the registry.
    ''' </summary>
    Public Function Is_Key_In_User_Key_List(ByVal KeyPath As String) As Boolean
        Dim K As Integer

        For K = 0 To mDEFS.TP_RegKeys.Count - 1
            Dim curKeyList As mDEFS.typeTP_RegKey = mDEFS.TP_RegKeys.Item(K)
            If KeyPath = curKeyList.Key_Path Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Returns the first entry whose path matches.
    ''' </summary>
    Public Function Get_TP_Key_Data(ByVal KeyPath As String) As mDEFS.typeTP_RegKey

        Dim K As Integer

        For K = 0 To mDEFS.TP_RegKeys.Count - 1
            Dim curKeyList As mDEFS.typeTP_RegKey = mDEFS.TP_RegKeys.Item(K)
            If KeyPath = curKeyList.Key_Path Then
                Return curKeyList
            End If
        Next
    End Function

End Module
