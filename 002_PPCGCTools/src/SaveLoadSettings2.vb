''' <summary>
''' Keeps each setting in its own XML file, settings\&lt;Key&gt;.xml under the application path,
''' with Key used as both file name and element name. Save overwrites that file with a Settings root
''' holding one Key element whose text is Value, and returns Nothing. Load returns the text of the
''' first Key element, or Nothing when the file cannot be read or parsed or has no such element.
''' </summary>
Module SaveLoadSettings2

    Enum LoadSaveTyp2
        [Save] = 1
        [Load] = 2
    End Enum

    Public Function SaveLoadSettings(ByVal Typ As LoadSaveTyp2, ByVal Key As String, Optional ByVal Value As String = "emptykey") As String
        Dim Settings As New System.Xml.XmlDocument
        ' With no resolver, Load fetches no external DTDs or entities.
        Settings.XmlResolver = Nothing
        Dim XMLSt As System.Xml.XmlTextWriter
        Dim XMLSr As System.IO.StreamReader

        If Typ = LoadSaveTyp2.Save Then 'Save
            XMLSt = New System.Xml.XmlTextWriter(getAppPath() & "\settings\" & Key & ".xml", System.Text.Encoding.UTF8)
            XMLSt.Formatting = System.Xml.Formatting.Indented
            XMLSt.WriteStartDocument()
            XMLSt.WriteStartElement("Settings")
        ElseIf Typ = LoadSaveTyp2.Load Then
            Try
                XMLSr = New System.IO.StreamReader(getAppPath() & "\settings\" & Key & ".xml")
                Settings.Load(XMLSr)
                XMLSr.Close()
            Catch
                If XMLSr IsNot Nothing Then XMLSr.Close()
                Exit Function
            End Try
        End If

        Dim fOut As String
        If Typ = LoadSaveTyp2.Save Then 'Save
            XMLSt.WriteElementString(Key, Value)
        ElseIf Typ = LoadSaveTyp2.Load Then
            Try
                Dim XMLLoad As System.Xml.XmlNodeList
                XMLLoad = Settings.GetElementsByTagName(Key)
                ' Indexing an empty list throws; the empty Catch leaves fOut as Nothing.
                fOut = XMLLoad(0).InnerText.ToString ' LOAD
            Catch ex As Exception
            End Try
        End If

        If Typ = LoadSaveTyp2.Save Then 'Save
            XMLSt.WriteEndDocument()
            XMLSt.Close()
        End If

        Return fOut  'Loaded Setting  // SAVE ohne Bedeutung!
    End Function

    Private Function getAppPath() As String
        Return Global.Controls.Standard.getAppPath()
    End Function

End Module
