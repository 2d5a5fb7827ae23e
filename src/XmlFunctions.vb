Imports System.IO
Module XmlFunctions

    ''' <summary>
    ''' Writes the default configuration next to the executable and replaces any existing file.
    ''' These element names must match the Node names passed to ReadConfigXML and WriteConfigXML.
    ''' </summary>
    Public Sub CreateConfigXML()
        Dim XSloc As String = Application.StartupPath & "\SLX300Config.xml"
        Dim xmlWriteSetting As New System.Xml.XmlWriterSettings()
        xmlWriteSetting.Indent = True
        Dim XCreate As System.Xml.XmlWriter
        XCreate = System.Xml.XmlWriter.Create(XSloc, xmlWriteSetting)

        With XCreate
            .WriteStartDocument()                                               'Start XML Doc
            .WriteComment("This file contains the configuration of the 8B isoLynx SLX300 System")
            .WriteStartElement("SLX300Configuration")                           'Start Root Element

            .WriteStartElement("CommType")                                      'Element CommType
            ' All values are stored as text, so readers must convert numbers and TRUE/FALSE
            ' themselves.
            .WriteString("SERIAL")                                              'CommType (TCPIP or SERIAL)
            .WriteEndElement()                                                  '/Element CommType

            .WriteStartElement("IPAddress")                                     'Element IPAddress
            .WriteString("192.168.128.100")                                     'Ethernet socket address (Default 192.168.128.100)
            .WriteEndElement()                                                  '/Element IPAddress

            .WriteStartElement("SerialPort")                                    'Element Serial Port
            .WriteString("COM1")                                                ' (Factory default = COM1)
            .WriteEndElement()                                                  '/Element Serial Port

            .WriteStartElement("BaudRate")                                      'Element Baud Rate
            .WriteString("115200")                                              'Serial Baud Rate (Factory default 115200)
            .WriteEndElement()                                                  '/Element Baud Rate

            .WriteStartElement("Parity")                                        'Element Parity
            .WriteString("2")                                                   'Serial Parity (0=NONE, 1=ODD, 2=EVEN)
            .WriteEndElement()                                                  '/Element Parity

            .WriteStartElement("PollRate")                                      'Element Poll Rate
            .WriteString("500")                                                 'Mb Poll Rate
            .WriteEndElement()                                                  '/Element Poll Rate

            .WriteStartElement("SlaveID")                                       'Element Slave ID
            .WriteString("16")                                                  'Modbus Slave ID (Factory default = 16)
            .WriteEndElement()                                                  '/Element Slave ID

            .WriteStartElement("CommLog")                                       'Element Communication Log (Debug use only)
            .WriteString("FALSE")                                               ' TRUE=ENABLE and FALSE=DISABLE
            .WriteEndElement()                                                  '/Element Communication Log (Debug use only)

            .WriteStartElement("ConfigurationSWManual")                         'Element SLX300-30x Configuration Software Manual
            .WriteString("MA1029 Rev A - SLX300 Configuration Software Tool User Manual.pdf") 'Configuration Software manual file name
            .WriteEndElement()                                                  '/Element SLX300-30x Configuration Software Manual

            .WriteStartElement("QuickStartGuide")                               'Element SLX300-30x Quick Start Guide
            .WriteString("MA1030 Rev A - 8B isoLynx SLX300 Quick Start Guide.pdf")   'Quick Start Guide file name
            .WriteEndElement()                                                  '/Element SLX300-30x Quick Start Guide

            .WriteEndElement()                                                  '/RootElement
            .WriteEndDocument()                                                 '/End XML Doc
            ' Close flushes and releases the file, so a later Load can open it.
            .Close()                                                            'Close the XML 
        End With
        XCreate = Nothing

    End Sub


    ''' <summary>
    ''' Sets the text of the first direct child of the root whose name equals Node. The name match
    ''' is case-sensitive.
    ''' </summary>
    Public Sub WriteConfigXML(ByVal Node As String, ByVal WriteVal As String)
        Dim XSloc As String = Application.StartupPath & "\SLX300Config.xml"
        Dim XDoc As New Xml.XmlDocument
        Dim XNode As Xml.XmlNode
        Dim index As Int16

        ' If the file is missing, it is recreated with defaults before WriteVal is applied. A
        ' malformed file makes Load throw, and nothing here catches it.
        If Not File.Exists(XSloc) Then CreateConfigXML()
        XDoc.Load(XSloc)

        XNode = XDoc.SelectSingleNode("/SLX300Configuration")
        If XNode IsNot Nothing Then
            For index = 0 To XNode.ChildNodes.Count - 1
                If XNode.ChildNodes(index).Name = Node Then
                    XNode.ChildNodes(index).InnerText = WriteVal
                    Exit For
                End If
            Next index
        End If
        ' The whole file is rewritten even when no element matched Node.
        XDoc.Save(XSloc)
    End Sub

    ''' <summary>
    ''' Returns the inner text of the first direct root child named Node. The match is
    ''' case-sensitive. Returns Nothing when the element or the root is absent.
    ''' </summary>
    Public Function ReadConfigXML(ByVal Node As String) As String
        Dim XSloc As String = Application.StartupPath & "\SLX300Config.xml"
        Dim XDoc As New Xml.XmlDocument
        Dim XNode As Xml.XmlNode
        Dim index As Int16
        Dim outval As String = Nothing


        ' If the file is missing, it is created with the defaults, which are then read.
        If Not File.Exists(XSloc) Then CreateConfigXML()
        XDoc.Load(XSloc)

        XNode = XDoc.SelectSingleNode("/SLX300Configuration")
        If XNode IsNot Nothing Then
            For index = 0 To XNode.ChildNodes.Count - 1
                If XNode.ChildNodes(index).Name = Node Then
                    outval = XNode.ChildNodes(index).InnerText
                    Exit For
                End If
            Next index
        End If
        Return outval
    End Function


End Module
