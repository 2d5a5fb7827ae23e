' Keeps the test station's configuration in TestConfig.xml beside the executable. CreateXML writes
' a default file. Its root holds one element per instrument, each with an ACTIVE flag and a
' COMPORT resource string, plus TestEquipment and three folder entries. ReadTestXML looks up one
' of those root children by element name, writing the default file first if none exists, and
' returns the text for that entry.
Imports System.Xml

Module T_XML_CONFIG

    Public Sub CreateXML()
        Dim AppPath As String = Application.StartupPath & "\TestConfig.xml"
        Dim XMLSetting As New XmlWriterSettings()
        XMLSetting.Indent = True

        ' XmlWriter.Create overwrites any existing file at that path; Indent only affects
        ' formatting.
        Dim xmlConfig As XmlWriter = XmlWriter.Create(AppPath, XMLSetting)

        With xmlConfig
            .WriteStartDocument()
            .WriteComment("This file contains the communication port definitions for SLX300 Test System")
            .WriteStartElement("SLX300TestConfiguration")
            .WriteStartElement("TestEquipment")
            ' AutoConnect is TestEquipment's first child, so its text is what ReadTestXML returns
            ' for that name.
            .WriteStartElement("AutoConnect")
            .WriteString("FALSE")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("Agilent34980A")
            ' Each instrument lists ACTIVE before COMPORT. ReadTestXML reads them by position, so
            ' this order must be kept.
            .WriteStartElement("ACTIVE")
            .WriteString("TRUE")
            .WriteEndElement()
            .WriteStartElement("COMPORT")
            .WriteString("TCPIP0::192.168.128.10::INSTR")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("Agilent33220A")
            .WriteStartElement("ACTIVE")
            .WriteString("TRUE")
            .WriteEndElement()
            .WriteStartElement("COMPORT")
            .WriteString("TCPIP0::192.168.128.2::INSTR")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("Agilent34970A")
            .WriteStartElement("ACTIVE")
            .WriteString("TRUE")
            .WriteEndElement()
            .WriteStartElement("COMPORT")
            .WriteString("ASRL8::INSTR")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("AgilentE3649A")
            .WriteStartElement("ACTIVE")
            .WriteString("TRUE")
            .WriteEndElement()
            .WriteStartElement("COMPORT")
            .WriteString("ASRL6::INSTR")
            .WriteEndElement()
            .WriteEndElement()

            ' Each folder entry holds a single FolderLocation child, which ReadTestXML returns
            ' without any ACTIVE check.
            .WriteStartElement("TestDir")
            .WriteStartElement("FolderLocation")
            .WriteString("C:\Program Files\Teldabex\SLX300\Test Files\")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("ResultDir")
            .WriteStartElement("FolderLocation")
            .WriteString("C:\Program Files\Teldabex\SLX300\Results Log\")
            .WriteEndElement()
            .WriteEndElement()

            .WriteStartElement("FirmwareDir")
            .WriteStartElement("FolderLocation")
            .WriteString("C:\ARM7_Firmware\")
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
    End Sub

    Public Function ReadTestXML(ByVal Instrument As String) As String
        Dim sTestXMLPath As String, TempStr As String = Nothing
        Dim Test As XmlDocument, Test_Node As XmlNode
        sTestXMLPath = Application.StartupPath & "\TestConfig.xml"
        Test = New XmlDocument

        ' A missing file is replaced by the defaults before loading, so the lookup always has a
        ' document; a malformed existing file makes Load raise.
        If IO.File.Exists(sTestXMLPath) Then
            Test.Load(sTestXMLPath)
        Else
            CreateXML()
            Test.Load(sTestXMLPath)
        End If

        Test_Node = Test.SelectSingleNode("/SLX300TestConfiguration")
        Dim Index1, Index2 As Short

        Index1 = 0
        If Not Test_Node Is Nothing Then
            ' Names are matched case-sensitively against Instrument; an unknown name leaves
            ' TempStr as Nothing.
            For Index2 = 0 To Test_Node.ChildNodes.Count - 1

                If Test_Node.ChildNodes.Item(Index2).Name = Instrument Then
                    ' Read Xml data for Instrument
                    ' Test Files
                    Test_Node = Test.SelectSingleNode("/SLX300TestConfiguration/" & Test_Node.ChildNodes.Item(Index2).Name)
                    ' These four names return their first child's text directly.
                    If Instrument = "TestDir" Or Instrument = "ResultDir" Or Instrument = "FirmwareDir" Or Instrument = "TestEquipment" Then
                        TempStr = Test_Node.ChildNodes.Item(0).InnerText
                        Return TempStr
                    End If
                    ' An instrument returns its COMPORT text only when ACTIVE is exactly TRUE.
                    ' Otherwise the search continues and the function returns Nothing.
                    If Test_Node.ChildNodes.Item(0).InnerText = "TRUE" Then
                        TempStr = Test_Node.ChildNodes.Item(1).InnerText
                        Return TempStr
                    End If
                    ' Test_Node is reset to the root because the loop indexes the root's
                    ' ChildNodes on every pass.
                    Test_Node = Test.SelectSingleNode("/SLX300TestConfiguration")
                Else
                    ' Try again for next Instrument
                End If
            Next Index2
        End If
        Return TempStr
    End Function
End Module
