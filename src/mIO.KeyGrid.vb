' Loads and saves the two XML files behind the registry key list. Load_RV_descs_Data reads key
' elements from RegVarDescsFile into RegVarDescs, and Load_TP_Reg_Settings reads the settings file
' into TP_RegKeys. SaveSettings writes TP_RegKeys with name and description as attributes and the
' value as element text. SaveINFODescs writes the same list with all three as attributes, which is
' the form Load_RV_descs_Data reads back. Both writers replace their target file.
Imports System.Xml
Imports System.IO

Partial Module mIO

    '\\  This Module contains Input and Output procedures 
    '\\  that may be needed at (I assume) startUp.

    Sub Load_RV_descs_Data()

        ' A new list is made on each load, so earlier descriptions are dropped rather than
        ' appended to.
        RegVarDescs = New List(Of typeRegVarDescData)

        Dim rddoc As XElement = XElement.Load(RegVarDescsFile)

        Dim rvd As typeRegVarDescData

        ' The descendant axis finds key elements at any depth, so the keys wrapper that
        ' SaveINFODescs writes needs no separate step.
        For Each r In rddoc...<key>      '.Descendants("key")
            rvd = Nothing
            ' If an attribute is missing, its field is left as Nothing.
            rvd.rvdKeyName = r.@keyname
            rvd.rvdDesc = r.@keydesc
            rvd.rvdKeyValue = r.@keyvalue
            RegVarDescs.Add(rvd)
        Next


    End Sub

    Sub Load_TP_Reg_Settings()

        TP_RegKeys = New List(Of typeTP_RegKey)

        Dim myDoc As XElement = XElement.Load(ValleRix_DATA_SETTINGS_FILE)

        Dim rkey As typeTP_RegKey

        For Each nr In myDoc...<key>      '.Descendants("key")

            rkey = Nothing

            rkey.rkKeyname = nr.@keyname  '  XML attribute axis property
            rkey.rkDesc = nr.@keydesc
            ' Value is the element's whole text, less the line break SaveSettings writes after the
            ' value. The value type and obsolete mark are not stored, so they keep their defaults.
            rkey.rkValue = nr.Value
            ' XML parsing turns the written CRLF into LF, so a stored "10" plus CRLF reads back as
            ' "10" plus LF and is trimmed to "10".
            If rkey.rkValue.EndsWith(vbLf) Then rkey.rkValue = Left(rkey.rkValue, Len(rkey.rkValue) - 1)

            TP_RegKeys.Add(rkey)
        Next


    End Sub

    Sub SaveSettings()

        Dim myPath As String = ValleRix_DATA_SETTINGS_FILE

        ' FileMode.Create truncates an existing file, so the whole settings file is rewritten from
        ' TP_RegKeys.
        Dim myStrm As FileStream = New FileStream(myPath, FileMode.Create)
        Dim myWriter As XmlWriter

        Dim myXMLSettings As XmlWriterSettings = New XmlWriterSettings
        myXMLSettings.Indent = True
        myXMLSettings.NewLineOnAttributes = True

        myWriter = XmlWriter.Create(myStrm, myXMLSettings)

        myWriter.WriteStartDocument()

        myWriter.WriteComment("Created: " & Now.ToString)

        '\\    Root contains all settings file data, consisting of all
        '\\    registry key information assembled by ValleRix
        myWriter.WriteStartElement("tp_RM")
        ' These line breaks go in as text content and become whitespace that the loaders'
        ' descendant search passes over.
        myWriter.WriteString(vbCrLf)
        myWriter.WriteStartElement("keys")
        myWriter.WriteString(vbCrLf)

        myWriter.WriteString(vbCrLf)
        For t = 0 To TP_RegKeys.Count - 1
            myWriter.WriteStartElement("key")
            myWriter.WriteAttributeString("keyname", TP_RegKeys(t).rkKeyname)
            myWriter.WriteAttributeString("keydesc", TP_RegKeys(t).rkDesc)
            ' The value is written as escaped element text. The break after it is what
            ' Load_TP_Reg_Settings strips.
            myWriter.WriteValue(TP_RegKeys(t).rkValue)
            myWriter.WriteString(vbCrLf)
            myWriter.WriteEndElement()
            myWriter.WriteString(vbCrLf)
            myWriter.WriteString(vbCrLf)
        Next

        ' Elements must close in reverse order: keys here, then tp_RM.
        myWriter.WriteEndElement()      '\\    End of keys record....
        myWriter.WriteString(vbCrLf)
        myWriter.WriteString(vbCrLf)

        myWriter.WriteEndElement()      '\\   End of all settings data....   </tp_RM>

        myWriter.WriteEndDocument()
        ' Closing the writer flushes its buffered output before the underlying stream is closed.
        myWriter.Close()
        myStrm.Close()
        myStrm.Dispose()

    End Sub

    Sub SaveINFODescs()

        Dim myStrm As FileStream
        Dim myWriter As XmlWriter

        Dim myXMLSettings As XmlWriterSettings = New XmlWriterSettings

        myStrm = New FileStream(RegVarDescsFile, FileMode.Create)

        myXMLSettings.Indent = True
        myXMLSettings.NewLineOnAttributes = True

        myWriter = XmlWriter.Create(myStrm, myXMLSettings)

        myWriter.WriteStartDocument()

        myWriter.WriteComment("Created: " & Now.ToString)

        myWriter.WriteStartElement("RVdescs")

        myWriter.WriteString(vbCrLf)

        myWriter.WriteStartElement("keys")
        myWriter.WriteString(vbCrLf)


        myWriter.WriteString(vbCrLf)

        ' The loop reads TP_RegKeys, not RegVarDescs, so the descriptions currently held with each
        ' key are the ones saved.
        For x = 0 To TP_RegKeys.Count - 1
            myWriter.WriteStartElement("key")
            myWriter.WriteAttributeString("keyname", TP_RegKeys(x).rkKeyname)
            myWriter.WriteAttributeString("keyvalue", TP_RegKeys(x).rkValue)
            myWriter.WriteAttributeString("keydesc", TP_RegKeys(x).rkDesc)
            ' This break becomes element text, which Load_RV_descs_Data ignores because it reads
            ' only attributes.
            myWriter.WriteString(vbCrLf)
            myWriter.WriteEndElement()
            myWriter.WriteString(vbCrLf)
            myWriter.WriteString(vbCrLf)
        Next

        myWriter.WriteEndElement()      '\\   key record list

        myWriter.WriteString(vbCrLf)

        myWriter.WriteEndElement()      '\\   End of all descriptions.

        myWriter.WriteEndDocument()
        myWriter.Close()
        myStrm.Close()
        myStrm.Dispose()

    End Sub
End Module
